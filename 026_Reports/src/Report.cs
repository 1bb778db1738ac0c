/*
 * Builds a Stimulsoft price-list report: a title band with a caption, the current date and a
 * company name; a header band of column captions; a data band that prints one line per row of a
 * stored-procedure source; and a footer band holding an IVA total. InitializeComponent assembles
 * the page tree, registers four string variables and two SQL sources, and wires every GetValue
 * handler, the data band's render events and each source's Connecting handler. When a source
 * connects, its handler sets the SqlCommand and copies the report's public string fields into the
 * procedure's parameters. The footer total comes from the data band's events: BeginRender resets
 * Text8_Sum, Rendering adds each row's IVA, and EndRender gives Text8 a getter that formats the
 * final sum.
 */
using System;
using Stimulsoft.Base.Drawing;
using Stimulsoft.Report;
using Stimulsoft.Report.Components;
using Stimulsoft.Report.Dictionary;
using Stimulsoft.Report.Engine;
using Stimulsoft.Report.Events;
using Stimulsoft.Report.Print;

namespace Reports
{
	/// <summary>
	/// Nothing in this class is usable until InitializeComponent has run, since every component and
	/// data source field starts out null.
	/// </summary>
	public class Report : Stimulsoft.Report.StiReport
	{
    /// <summary>
    /// All pages, bands, data sources and event wiring are created here, so a new instance is ready
    /// to render with the default filter values.
    /// </summary>
    public Report()
    {
            this.InitializeComponent();
		}

    #region StiReport Designer generated code - do not modify
    #region Variables
		/// <summary>
		/// Lista, Familia and SubFamilia are read only when the sp_venInformeListaPrecios source
		/// connects, so they must be assigned before rendering; InitializeComponent sets them to
		/// "Todas", "0" and "0".
		/// </summary>
		public string Lista;
		public string Familia;
		public string SubFamilia;
		public string RutEmpresa;
		public StiPage Page1;
		public StiReportTitleBand ReportTitleBand1;
		public StiText Text5;
		public StiText Text32;
		public StiText Text34;
		public StiText Text35;
		public StiHeaderBand HeaderBand1;
		public StiText Text2;
		public StiText Text3;
		public StiText Text4;
		public StiText Text6;
		public StiText Text7;
		public StiText Text9;
		public StiDataBand Datasp_venInformeListaPrecios;
		public StiText Datasp_venInformeListaPrecios_codbus;
		public StiText Datasp_venInformeListaPrecios_codbar;
		public StiText Datasp_venInformeListaPrecios_nomart;
		public StiText Datasp_venInformeListaPrecios_rf1;
		public StiText Datasp_venInformeListaPrecios_valor1;
		public StiText Datasp_venInformeListaPrecios_valorBruto1;
		public StiFooterBand FooterBand1;
		public StiText Text1;
		public StiText Text8;
		/// <summary>
		/// Listed in AggregateFunctions and shared by three handlers: BeginRender clears it,
		/// Rendering feeds it one IVA value per row, and Text8_GetValue_End reads the result.
		/// </summary>
		public StiSumDecimalFunctionService Text8_Sum = new StiSumDecimalFunctionService();
		public StiHorizontalLinePrimitive HorizontalLinePrimitive1;
    public StiWatermark Page1_Watermark;
    public StiPrinterSettings Report_PrinterSettings;
  #endregion

    #region Script
		public void Text5__GetValue(object sender, StiGetValueEventArgs e)
		{
			e.Value = "Lista de Precios";
		}


		public void Text32__GetValue(object sender, StiGetValueEventArgs e)
		{
			e.Value = "Informe Lista de Precios";
		}


		public void Text34__GetValue(object sender, StiGetValueEventArgs e)
		{
			// Passes Today through CheckExcelValue and formats it with the date format given to
			// Text34, pattern "D", so the title shows a long date.
			e.Value = Text34.TextFormat.Format(CheckExcelValue(sender, Today));
		}


		public void Text35__GetValue(object sender, StiGetValueEventArgs e)
		{
			// Reads the empresa column of sp_Registro_Sel; no band in this report iterates that
			// source.
			e.Value = ToString(sender, sp_Registro_Sel.empresa, true);
		}


		public void Text2__GetValue(object sender, StiGetValueEventArgs e)
		{
			e.Value = "Cod. Articulo";
		}


		public void Text3__GetValue(object sender, StiGetValueEventArgs e)
		{
			e.Value = "Cod. de Barra\r\n";
		}


		public void Text4__GetValue(object sender, StiGetValueEventArgs e)
		{
			e.Value = "Descripción de Articulo";
		}


		public void Text6__GetValue(object sender, StiGetValueEventArgs e)
		{
			e.Value = "Cantidad\r\n";
		}


		public void Text7__GetValue(object sender, StiGetValueEventArgs e)
		{
			e.Value = "Total";
		}


		public void Text9__GetValue(object sender, StiGetValueEventArgs e)
		{
			e.Value = "Neto";
		}


		public void Datasp_venInformeListaPrecios_codbus__GetValue(object sender, StiGetValueEventArgs e)
		{
			// The three text columns are turned into strings through the report's ToString helper
			// and printed without a TextFormat.
			e.Value = ToString(sender, sp_venInformeListaPrecios.codbus, true);
		}


		public void Datasp_venInformeListaPrecios_codbar__GetValue(object sender, StiGetValueEventArgs e)
		{
			e.Value = ToString(sender, sp_venInformeListaPrecios.codbar, true);
		}


		public void Datasp_venInformeListaPrecios_nomart__GetValue(object sender, StiGetValueEventArgs e)
		{
			e.Value = ToString(sender, sp_venInformeListaPrecios.nomart, true);
		}


		public void Datasp_venInformeListaPrecios_rf1__GetValue(object sender, StiGetValueEventArgs e)
		{
			// The numeric columns go through CheckExcelValue and then through the number format
			// that InitializeComponent assigned to each text.
			e.Value = Datasp_venInformeListaPrecios_rf1.TextFormat.Format(CheckExcelValue(sender, sp_venInformeListaPrecios.rf1));
		}


		public void Datasp_venInformeListaPrecios_valor1__GetValue(object sender, StiGetValueEventArgs e)
		{
			e.Value = Datasp_venInformeListaPrecios_valor1.TextFormat.Format(CheckExcelValue(sender, sp_venInformeListaPrecios.valor1));
		}


		public void Datasp_venInformeListaPrecios_valorBruto1__GetValue(object sender, StiGetValueEventArgs e)
		{
			e.Value = Datasp_venInformeListaPrecios_valorBruto1.TextFormat.Format(CheckExcelValue(sender, sp_venInformeListaPrecios.valorBruto1));
		}


		public void Text1__GetValue(object sender, StiGetValueEventArgs e)
		{
			e.Value = "Iva";
		}


		public void Text8__GetValue(object sender, StiGetValueEventArgs e)
		{
			e.Value = "#%#{Sum(sp_venInformeListaPrecios.IVA)}";
      e.StoreToPrinted =true;
		}

    public string Text8_GetValue_End(StiComponent sender)
		{
		  // GetValue returns an object, so ChangeType converts it to decimal before formatting;
		  // for example, rows with IVA 19.00 and 38.50 give 57.50, which is then formatted by
		  // Text8's number format.
		  return Text8.TextFormat.Format(CheckExcelValue(sender,(decimal)ChangeType(this.Text8_Sum.GetValue(), typeof(decimal), true)));
		}

		public void Datasp_venInformeListaPrecios__BeginRender(object sender, EventArgs e)
		{
		  // Resetting here, before any row is drawn, keeps a second render of the same report from
		  // adding to the previous total; TextValue is cleared for the same reason.
		  Text8_Sum.Init();
			Text8.TextValue = "";
		}

		public void Datasp_venInformeListaPrecios__EndRender(object sender, EventArgs e)
		{
		  // Runs after the last row, so the deferred getter reads the complete sum; without it the
		  // footer would keep the expression string set in Text8__GetValue.
		  Text8.SetText(new StiGetValue(this.Text8_GetValue_End));
		}

		public void Datasp_venInformeListaPrecios__Rendering(object sender, EventArgs e)
		{
		  // Called once for each rendered row, in step with the row fields the row texts read, so
		  // each row's IVA is added exactly once.
		  Text8_Sum.CalcItem(sp_venInformeListaPrecios.IVA);
		}
		#endregion

		/// <summary>
		/// Each property reads its column from the source's current row and converts it with
		/// ChangeType; the empty SqlCommand passed to the base constructor is filled in by
		/// Getsp_venInformeListaPrecios_SqlCommand.
		/// </summary>
		public class sp_venInformeListaPreciosDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
		{
      public sp_venInformeListaPreciosDataSource() : 
          base("Conexión", "sp_venInformeListaPrecios", "sp_venInformeListaPrecios", @"", true, false, 30)
      {

      }

      public virtual string codbus
      {
          get
          {
              return (string)ChangeType(this["codbus"], typeof(string), true);
          }
      }
      public virtual string codbar
      {
          get
          {
              return (string)ChangeType(this["codbar"], typeof(string), true);
          }
      }
      public virtual string nomart
      {
          get
          {
              return (string)ChangeType(this["nomart"], typeof(string), true);
          }
      }
      public virtual decimal rf1
      {
          get
          {
              return (decimal)ChangeType(this["rf1"], typeof(decimal), true);
          }
      }
      public virtual decimal valor1
      {
          get
          {
              return (decimal)ChangeType(this["valor1"], typeof(decimal), true);
          }
      }
      public virtual decimal valorBruto1
      {
          get
          {
              return (decimal)ChangeType(this["valorBruto1"], typeof(decimal), true);
          }
      }
      public virtual decimal IVA
      {
          get
          {
              return (decimal)ChangeType(this["IVA"], typeof(decimal), true);
          }
      }
		}

		/// <summary>
		/// Holds the company registry columns; of these, this report's handlers read only empresa,
		/// and the query text is set in Getsp_Registro_Sel_SqlCommand.
		/// </summary>
		public class sp_Registro_SelDataSource : Stimulsoft.Report.Dictionary.StiSqlSource
		{
      public sp_Registro_SelDataSource() : 
          base("Conexión", "sp_Registro_Sel", "sp_Registro_Sel", @"", true, false, 30)
      {

      }

      public virtual int idcomuna
      {
          get
          {
              return (int)ChangeType(this["idcomuna"], typeof(int), true);
          }
      }
      public virtual string empresa
      {
          get
          {
              return (string)ChangeType(this["empresa"], typeof(string), true);
          }
      }
      public virtual int rutemp
      {
          get
          {
              return (int)ChangeType(this["rutemp"], typeof(int), true);
          }
      }
      public virtual string digemp
      {
          get
          {
              return (string)ChangeType(this["digemp"], typeof(string), true);
          }
      }
      public virtual string diremp
      {
          get
          {
              return (string)ChangeType(this["diremp"], typeof(string), true);
          }
      }
      public virtual int regemp
      {
          get
          {
              return (int)ChangeType(this["regemp"], typeof(int), true);
          }
      }
      public virtual string ciudad
      {
          get
          {
              return (string)ChangeType(this["ciudad"], typeof(string), true);
          }
      }
      public virtual string fonemp1
      {
          get
          {
              return (string)ChangeType(this["fonemp1"], typeof(string), true);
          }
      }
      public virtual string faxemp1
      {
          get
          {
              return (string)ChangeType(this["faxemp1"], typeof(string), true);
          }
      }
      public virtual string emaemp
      {
          get
          {
              return (string)ChangeType(this["emaemp"], typeof(string), true);
          }
      }
      public virtual string giremp
      {
          get
          {
              return (string)ChangeType(this["giremp"], typeof(string), true);
          }
      }
      public virtual string codigo_postal
      {
          get
          {
              return (string)ChangeType(this["codigo_postal"], typeof(string), true);
          }
      }
      public virtual int codigo_actividad
      {
          get
          {
              return (int)ChangeType(this["codigo_actividad"], typeof(int), true);
          }
      }
      public virtual string nombre_rep
      {
          get
          {
              return (string)ChangeType(this["nombre_rep"], typeof(string), true);
          }
      }
      public virtual int rut_rep
      {
          get
          {
              return (int)ChangeType(this["rut_rep"], typeof(int), true);
          }
      }
      public virtual string dv_rep
      {
          get
          {
              return (string)ChangeType(this["dv_rep"], typeof(string), true);
          }
      }
      public virtual string giro
      {
          get
          {
              return (string)ChangeType(this["giro"], typeof(string), true);
          }
      }
      public virtual string oficina_sii
      {
          get
          {
              return (string)ChangeType(this["oficina_sii"], typeof(string), true);
          }
      }
      public virtual System.DateTime fecha_resol
      {
          get
          {
              return (System.DateTime)ChangeType(this["fecha_resol"], typeof(System.DateTime), true);
          }
      }
      public virtual int numero_resol
      {
          get
          {
              return (int)ChangeType(this["numero_resol"], typeof(int), true);
          }
      }
      public virtual string observaciones
      {
          get
          {
              return (string)ChangeType(this["observaciones"], typeof(string), true);
          }
      }
      public virtual string nombre_fantasia
      {
          get
          {
              return (string)ChangeType(this["nombre_fantasia"], typeof(string), true);
          }
      }
      public virtual string Comuna
      {
          get
          {
              return (string)ChangeType(this["Comuna"], typeof(string), true);
          }
      }
      public virtual string rut_firmante
      {
          get
          {
              return (string)ChangeType(this["rut_firmante"], typeof(string), true);
          }
      }
      public virtual System.DateTime fecha_resol_bol
      {
          get
          {
              return (System.DateTime)ChangeType(this["fecha_resol_bol"], typeof(System.DateTime), true);
          }
      }
      public virtual int numero_resol_bol
      {
          get
          {
              return (int)ChangeType(this["numero_resol_bol"], typeof(int), true);
          }
      }
      public virtual string nombre_Acepta
      {
          get
          {
              return (string)ChangeType(this["nombre_Acepta"], typeof(string), true);
          }
      }
      public virtual string pais
      {
          get
          {
              return (string)ChangeType(this["pais"], typeof(string), true);
          }
      }
      public virtual string num_legal
      {
          get
          {
              return (string)ChangeType(this["num_legal"], typeof(string), true);
          }
      }
		}

    /// <summary>
    /// Order matters: the two data source objects are created first because the columns, parameters
    /// and Connecting handlers added at the end refer to them, and each component gets its Page and
    /// Parent only after the whole tree exists.
    /// </summary>
    private void InitializeComponent()
		{   
   #region Check for DataSources
   sp_Registro_Sel = new sp_Registro_SelDataSource();
   sp_venInformeListaPrecios = new sp_venInformeListaPreciosDataSource();
   #endregion
			this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "Lista", "Lista", "", typeof(string), "Todas", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
			this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "Familia", "Familia", "", typeof(string), "0", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
			this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "SubFamilia", "SubFamilia", "", typeof(string), "0", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
			this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("", "RutEmpresa", "RutEmpresa", "", typeof(string), "11111111", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
			this.NeedsCompiling = false;
			this.Lista = "Todas";
			this.Familia = "0";
			this.SubFamilia = "0";
			this.RutEmpresa = "11111111";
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
			this.ReportAlias = "Report";
			this.ReportChanged = new System.DateTime(2022, 6, 6, 17, 9, 40, 991);
			this.ReportCreated = new System.DateTime(2022, 6, 3, 17, 13, 29, 0);
			this.ReportFile = "C:\\Users\\usuario\\OneDrive\\Documentos\\GitHub\\ventas\\Sistema de Ventas\\bin\\Debug\\Informe" +
			    "s\\ReportListaDePrecios.mrt";
			this.ReportGuid = "da83738fb81d4a169154279454d18eeb";
			this.ReportName = "Report";
			this.ReportUnit = Stimulsoft.Report.StiReportUnitType.Centimeters;
			this.ReportVersion = "2012.3.1500";
			this.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.CSharp;
			Page1 = new StiPage();
			Page1.Guid = "d9888db1056744ce9771dfe43b2d12d2";
			Page1.Name = "Page1";
			Page1.PageHeight = ((double)(29.7));
			Page1.PageWidth = ((double)(21));
			Page1.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 2, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			Page1.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			ReportTitleBand1 = new StiReportTitleBand();
			ReportTitleBand1.CanShrink = true;
			ReportTitleBand1.ClientRectangle = new RectangleD(0, 0.4, 19, 1.71);
			ReportTitleBand1.Guid = "a63d1d922f034b059f34d72e49b804b0";
			ReportTitleBand1.Name = "ReportTitleBand1";
			ReportTitleBand1.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			ReportTitleBand1.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Text5 = new StiText();
			Text5.ClientRectangle = new RectangleD(0, 0, 9.71, 0.92);
			Text5.Guid = "f1c0e87c55cf4b0a85416cc0642623d8";
			Text5.Name = "Text5";
			Text5.GetValue += new StiGetValueEventHandler(this.Text5__GetValue);
			Text5.Type = StiSystemTextType.Expression;
      Text5.VertAlignment = StiVertAlignment.Center;
			Text5.Border = new StiBorder(StiBorderSides.Bottom, System.Drawing.Color.FromArgb(193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			Text5.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Text5.Font = new System.Drawing.Font("Arial", 18F);
			Text5.Indicator = null;
      Text5.Interaction = null;
			Text5.Margins = new StiMargins(0, 0, 0, 0);
			Text5.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(193, 152, 89));
			Text5.TextOptions = new StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			ReportTitleBand1.Components.Add(Text5);
			Text32 = new StiText();
			Text32.CanGrow = true;
			Text32.ClientRectangle = new RectangleD(0, 0.98, 8.6, 0.51);
			Text32.Guid = "b5d6f844cbf141cea1b5aaeae2b7a9d6";
			Text32.Name = "Text32";
			Text32.GetValue += new StiGetValueEventHandler(this.Text32__GetValue);
			Text32.Type = StiSystemTextType.Expression;
			Text32.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.FromArgb(102, 77, 38), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			Text32.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Text32.Font = new System.Drawing.Font("Arial", 9F);
			Text32.Indicator = null;
      Text32.Interaction = null;
			Text32.Margins = new StiMargins(0, 0, 0, 0);
			Text32.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(102, 77, 38));
			Text32.TextOptions = new StiTextOptions(false, false, true, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			ReportTitleBand1.Components.Add(Text32);
			Text34 = new StiText();
			Text34.ClientRectangle = new RectangleD(13.6, 1, 5.4, 0.6);
			Text34.Guid = "4d6709209e164db4b6f25ed41e7d472f";
			Text34.HorAlignment = StiTextHorAlignment.Right;
			Text34.Name = "Text34";
			Text34.GetValue += new StiGetValueEventHandler(this.Text34__GetValue);
			Text34.Type = StiSystemTextType.Expression;
			Text34.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			Text34.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Text34.Font = new System.Drawing.Font("Arial", 9F);
			Text34.Indicator = null;
      Text34.Interaction = null;
			Text34.Margins = new StiMargins(0, 0, 0, 0);
			Text34.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(102, 77, 38));
			Text34.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiDateFormatService(@"D", @" ");
			Text34.TextOptions = new StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			ReportTitleBand1.Components.Add(Text34);
			Text35 = new StiText();
			Text35.ClientRectangle = new RectangleD(9.6, 0, 9.31, 0.92);
			Text35.Guid = "fe91e43ea0484bb286377ccbd0ba1517";
			Text35.HorAlignment = StiTextHorAlignment.Right;
			Text35.Name = "Text35";
			Text35.GetValue += new StiGetValueEventHandler(this.Text35__GetValue);
			Text35.Type = StiSystemTextType.Expression;
      Text35.VertAlignment = StiVertAlignment.Center;
			Text35.Border = new StiBorder(StiBorderSides.Bottom, System.Drawing.Color.FromArgb(193, 152, 89), 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			Text35.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Text35.Font = new System.Drawing.Font("Arial", 14F);
			Text35.Indicator = null;
      Text35.Interaction = null;
			Text35.Margins = new StiMargins(0, 0, 0, 0);
			Text35.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(193, 152, 89));
			Text35.TextOptions = new StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			ReportTitleBand1.Components.Add(Text35);
      ReportTitleBand1.Interaction = null;
			Page1.Components.Add(ReportTitleBand1);
			HeaderBand1 = new StiHeaderBand();
			HeaderBand1.ClientRectangle = new RectangleD(0, 2.91, 19, 1);
			HeaderBand1.Guid = "df924fa98c4c4152bd7e4d68b213c6b5";
			HeaderBand1.Name = "HeaderBand1";
			HeaderBand1.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			HeaderBand1.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Text2 = new StiText();
			Text2.ClientRectangle = new RectangleD(0, 0.29, 2.4, 0.6);
			Text2.HorAlignment = StiTextHorAlignment.Center;
			Text2.Name = "Text2";
			Text2.GetValue += new StiGetValueEventHandler(this.Text2__GetValue);
			Text2.Type = StiSystemTextType.Expression;
      Text2.VertAlignment = StiVertAlignment.Center;
			Text2.Border = new StiBorder(StiBorderSides.All, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			Text2.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Text2.Font = new System.Drawing.Font("Arial", 10F);
			Text2.Guid = null;
			Text2.Indicator = null;
      Text2.Interaction = null;
			Text2.Margins = new StiMargins(0, 0, 0, 0);
			Text2.TextBrush = new StiSolidBrush(System.Drawing.Color.Black);
			Text2.TextOptions = new StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			HeaderBand1.Components.Add(Text2);
			Text3 = new StiText();
			Text3.ClientRectangle = new RectangleD(2.4, 0.29, 2.8, 0.6);
			Text3.HorAlignment = StiTextHorAlignment.Center;
			Text3.Name = "Text3";
			Text3.GetValue += new StiGetValueEventHandler(this.Text3__GetValue);
			Text3.Type = StiSystemTextType.Expression;
      Text3.VertAlignment = StiVertAlignment.Center;
			Text3.Border = new StiBorder(StiBorderSides.All, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			Text3.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Text3.Font = new System.Drawing.Font("Arial", 10F);
			Text3.Guid = null;
			Text3.Indicator = null;
      Text3.Interaction = null;
			Text3.Margins = new StiMargins(0, 0, 0, 0);
			Text3.TextBrush = new StiSolidBrush(System.Drawing.Color.Black);
			Text3.TextOptions = new StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			HeaderBand1.Components.Add(Text3);
			Text4 = new StiText();
			Text4.ClientRectangle = new RectangleD(5.2, 0.29, 5.8, 0.6);
			Text4.HorAlignment = StiTextHorAlignment.Center;
			Text4.Name = "Text4";
			Text4.GetValue += new StiGetValueEventHandler(this.Text4__GetValue);
			Text4.Type = StiSystemTextType.Expression;
      Text4.VertAlignment = StiVertAlignment.Center;
			Text4.Border = new StiBorder(StiBorderSides.All, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			Text4.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Text4.Font = new System.Drawing.Font("Arial", 10F);
			Text4.Guid = null;
			Text4.Indicator = null;
      Text4.Interaction = null;
			Text4.Margins = new StiMargins(0, 0, 0, 0);
			Text4.TextBrush = new StiSolidBrush(System.Drawing.Color.Black);
			Text4.TextOptions = new StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			HeaderBand1.Components.Add(Text4);
			Text6 = new StiText();
			Text6.ClientRectangle = new RectangleD(11, 0.29, 2.6, 0.6);
			Text6.HorAlignment = StiTextHorAlignment.Center;
			Text6.Name = "Text6";
			Text6.GetValue += new StiGetValueEventHandler(this.Text6__GetValue);
			Text6.Type = StiSystemTextType.Expression;
      Text6.VertAlignment = StiVertAlignment.Center;
			Text6.Border = new StiBorder(StiBorderSides.All, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			Text6.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Text6.Font = new System.Drawing.Font("Arial", 10F);
			Text6.Guid = null;
			Text6.Indicator = null;
      Text6.Interaction = null;
			Text6.Margins = new StiMargins(0, 0, 0, 0);
			Text6.TextBrush = new StiSolidBrush(System.Drawing.Color.Black);
			Text6.TextOptions = new StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			HeaderBand1.Components.Add(Text6);
			Text7 = new StiText();
			Text7.ClientRectangle = new RectangleD(16.4, 0.29, 2.6, 0.6);
			Text7.HorAlignment = StiTextHorAlignment.Center;
			Text7.Name = "Text7";
			Text7.GetValue += new StiGetValueEventHandler(this.Text7__GetValue);
			Text7.Type = StiSystemTextType.Expression;
      Text7.VertAlignment = StiVertAlignment.Center;
			Text7.Border = new StiBorder(StiBorderSides.All, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			Text7.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Text7.Font = new System.Drawing.Font("Arial", 10F);
			Text7.Guid = null;
			Text7.Indicator = null;
      Text7.Interaction = null;
			Text7.Margins = new StiMargins(0, 0, 0, 0);
			Text7.TextBrush = new StiSolidBrush(System.Drawing.Color.Black);
			Text7.TextOptions = new StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			HeaderBand1.Components.Add(Text7);
			Text9 = new StiText();
			Text9.ClientRectangle = new RectangleD(13.6, 0.29, 2.8, 0.6);
			Text9.HorAlignment = StiTextHorAlignment.Center;
			Text9.Name = "Text9";
			Text9.GetValue += new StiGetValueEventHandler(this.Text9__GetValue);
			Text9.Type = StiSystemTextType.Expression;
      Text9.VertAlignment = StiVertAlignment.Center;
			Text9.Border = new StiBorder(StiBorderSides.All, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			Text9.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Text9.Font = new System.Drawing.Font("Arial", 10F);
			Text9.Guid = null;
			Text9.Indicator = null;
      Text9.Interaction = null;
			Text9.Margins = new StiMargins(0, 0, 0, 0);
			Text9.TextBrush = new StiSolidBrush(System.Drawing.Color.Black);
			Text9.TextOptions = new StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			HeaderBand1.Components.Add(Text9);
      HeaderBand1.Interaction = null;
			Page1.Components.Add(HeaderBand1);
			Datasp_venInformeListaPrecios = new StiDataBand();
			Datasp_venInformeListaPrecios.ClientRectangle = new RectangleD(0, 4.71, 19, 1.2);
			Datasp_venInformeListaPrecios.DataSourceName = "sp_venInformeListaPrecios";
			Datasp_venInformeListaPrecios.Name = "Datasp_venInformeListaPrecios";
			Datasp_venInformeListaPrecios.Sort = new System.String[0];
			Datasp_venInformeListaPrecios.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			Datasp_venInformeListaPrecios.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Datasp_venInformeListaPrecios.BusinessObjectGuid = null;
			Datasp_venInformeListaPrecios_codbus = new StiText();
			Datasp_venInformeListaPrecios_codbus.CanGrow = true;
			Datasp_venInformeListaPrecios_codbus.ClientRectangle = new RectangleD(0.2, 0, 2.2, 0.8);
			Datasp_venInformeListaPrecios_codbus.HorAlignment = StiTextHorAlignment.Right;
			Datasp_venInformeListaPrecios_codbus.Name = "Datasp_venInformeListaPrecios_codbus";
			Datasp_venInformeListaPrecios_codbus.GetValue += new StiGetValueEventHandler(this.Datasp_venInformeListaPrecios_codbus__GetValue);
			Datasp_venInformeListaPrecios_codbus.VertAlignment = StiVertAlignment.Center;
			Datasp_venInformeListaPrecios_codbus.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			Datasp_venInformeListaPrecios_codbus.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Datasp_venInformeListaPrecios_codbus.Font = new System.Drawing.Font("Arial", 8F);
			Datasp_venInformeListaPrecios_codbus.Guid = null;
			Datasp_venInformeListaPrecios_codbus.Indicator = null;
      Datasp_venInformeListaPrecios_codbus.Interaction = null;
			Datasp_venInformeListaPrecios_codbus.Margins = new StiMargins(0, 0, 0, 0);
			Datasp_venInformeListaPrecios_codbus.TextBrush = new StiSolidBrush(System.Drawing.Color.Black);
			Datasp_venInformeListaPrecios_codbus.TextOptions = new StiTextOptions(false, false, true, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			Datasp_venInformeListaPrecios.Components.Add(Datasp_venInformeListaPrecios_codbus);
			Datasp_venInformeListaPrecios_codbar = new StiText();
			Datasp_venInformeListaPrecios_codbar.CanGrow = true;
			Datasp_venInformeListaPrecios_codbar.ClientRectangle = new RectangleD(2.4, 0, 2.6, 0.8);
			Datasp_venInformeListaPrecios_codbar.HorAlignment = StiTextHorAlignment.Right;
			Datasp_venInformeListaPrecios_codbar.Name = "Datasp_venInformeListaPrecios_codbar";
			Datasp_venInformeListaPrecios_codbar.GetValue += new StiGetValueEventHandler(this.Datasp_venInformeListaPrecios_codbar__GetValue);
			Datasp_venInformeListaPrecios_codbar.VertAlignment = StiVertAlignment.Center;
			Datasp_venInformeListaPrecios_codbar.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			Datasp_venInformeListaPrecios_codbar.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Datasp_venInformeListaPrecios_codbar.Font = new System.Drawing.Font("Arial", 8F);
			Datasp_venInformeListaPrecios_codbar.Guid = null;
			Datasp_venInformeListaPrecios_codbar.Indicator = null;
      Datasp_venInformeListaPrecios_codbar.Interaction = null;
			Datasp_venInformeListaPrecios_codbar.Margins = new StiMargins(0, 0, 0, 0);
			Datasp_venInformeListaPrecios_codbar.TextBrush = new StiSolidBrush(System.Drawing.Color.Black);
			Datasp_venInformeListaPrecios_codbar.TextOptions = new StiTextOptions(false, false, true, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			Datasp_venInformeListaPrecios.Components.Add(Datasp_venInformeListaPrecios_codbar);
			Datasp_venInformeListaPrecios_nomart = new StiText();
			Datasp_venInformeListaPrecios_nomart.CanGrow = true;
			Datasp_venInformeListaPrecios_nomart.ClientRectangle = new RectangleD(5.2, 0, 5.8, 0.8);
			Datasp_venInformeListaPrecios_nomart.Name = "Datasp_venInformeListaPrecios_nomart";
			Datasp_venInformeListaPrecios_nomart.GetValue += new StiGetValueEventHandler(this.Datasp_venInformeListaPrecios_nomart__GetValue);
			Datasp_venInformeListaPrecios_nomart.VertAlignment = StiVertAlignment.Center;
			Datasp_venInformeListaPrecios_nomart.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			Datasp_venInformeListaPrecios_nomart.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Datasp_venInformeListaPrecios_nomart.Font = new System.Drawing.Font("Arial", 8F);
			Datasp_venInformeListaPrecios_nomart.Guid = null;
			Datasp_venInformeListaPrecios_nomart.Indicator = null;
      Datasp_venInformeListaPrecios_nomart.Interaction = null;
			Datasp_venInformeListaPrecios_nomart.Margins = new StiMargins(0, 0, 0, 0);
			Datasp_venInformeListaPrecios_nomart.TextBrush = new StiSolidBrush(System.Drawing.Color.Black);
			Datasp_venInformeListaPrecios_nomart.TextOptions = new StiTextOptions(false, false, true, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			Datasp_venInformeListaPrecios.Components.Add(Datasp_venInformeListaPrecios_nomart);
			Datasp_venInformeListaPrecios_rf1 = new StiText();
			Datasp_venInformeListaPrecios_rf1.CanGrow = true;
			Datasp_venInformeListaPrecios_rf1.ClientRectangle = new RectangleD(11.2, 0, 2.4, 0.8);
			Datasp_venInformeListaPrecios_rf1.HorAlignment = StiTextHorAlignment.Right;
			Datasp_venInformeListaPrecios_rf1.Name = "Datasp_venInformeListaPrecios_rf1";
			Datasp_venInformeListaPrecios_rf1.GetValue += new StiGetValueEventHandler(this.Datasp_venInformeListaPrecios_rf1__GetValue);
			Datasp_venInformeListaPrecios_rf1.VertAlignment = StiVertAlignment.Center;
			Datasp_venInformeListaPrecios_rf1.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			Datasp_venInformeListaPrecios_rf1.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Datasp_venInformeListaPrecios_rf1.Font = new System.Drawing.Font("Arial", 8F);
			Datasp_venInformeListaPrecios_rf1.Guid = null;
			Datasp_venInformeListaPrecios_rf1.Indicator = null;
      Datasp_venInformeListaPrecios_rf1.Interaction = null;
			Datasp_venInformeListaPrecios_rf1.Margins = new StiMargins(0, 0, 0, 0);
			Datasp_venInformeListaPrecios_rf1.TextBrush = new StiSolidBrush(System.Drawing.Color.Black);
			Datasp_venInformeListaPrecios_rf1.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, @",", 2, @".", 3, true, false, @" ");
			Datasp_venInformeListaPrecios_rf1.TextOptions = new StiTextOptions(false, false, true, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			Datasp_venInformeListaPrecios.Components.Add(Datasp_venInformeListaPrecios_rf1);
			Datasp_venInformeListaPrecios_valor1 = new StiText();
			Datasp_venInformeListaPrecios_valor1.CanGrow = true;
			Datasp_venInformeListaPrecios_valor1.ClientRectangle = new RectangleD(13.6, 0, 2.8, 0.8);
			Datasp_venInformeListaPrecios_valor1.HorAlignment = StiTextHorAlignment.Right;
			Datasp_venInformeListaPrecios_valor1.Name = "Datasp_venInformeListaPrecios_valor1";
			Datasp_venInformeListaPrecios_valor1.GetValue += new StiGetValueEventHandler(this.Datasp_venInformeListaPrecios_valor1__GetValue);
			Datasp_venInformeListaPrecios_valor1.VertAlignment = StiVertAlignment.Center;
			Datasp_venInformeListaPrecios_valor1.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			Datasp_venInformeListaPrecios_valor1.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Datasp_venInformeListaPrecios_valor1.Font = new System.Drawing.Font("Arial", 8F);
			Datasp_venInformeListaPrecios_valor1.Guid = null;
			Datasp_venInformeListaPrecios_valor1.Indicator = null;
      Datasp_venInformeListaPrecios_valor1.Interaction = null;
			Datasp_venInformeListaPrecios_valor1.Margins = new StiMargins(0, 0, 0, 0);
			Datasp_venInformeListaPrecios_valor1.TextBrush = new StiSolidBrush(System.Drawing.Color.Black);
			Datasp_venInformeListaPrecios_valor1.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, @",", 2, @".", 3, true, false, @" ");
			Datasp_venInformeListaPrecios_valor1.TextOptions = new StiTextOptions(false, false, true, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			Datasp_venInformeListaPrecios.Components.Add(Datasp_venInformeListaPrecios_valor1);
			Datasp_venInformeListaPrecios_valorBruto1 = new StiText();
			Datasp_venInformeListaPrecios_valorBruto1.CanGrow = true;
			Datasp_venInformeListaPrecios_valorBruto1.ClientRectangle = new RectangleD(16.4, 0, 2.6, 0.8);
			Datasp_venInformeListaPrecios_valorBruto1.HorAlignment = StiTextHorAlignment.Right;
			Datasp_venInformeListaPrecios_valorBruto1.Name = "Datasp_venInformeListaPrecios_valorBruto1";
			Datasp_venInformeListaPrecios_valorBruto1.GetValue += new StiGetValueEventHandler(this.Datasp_venInformeListaPrecios_valorBruto1__GetValue);
			Datasp_venInformeListaPrecios_valorBruto1.VertAlignment = StiVertAlignment.Center;
			Datasp_venInformeListaPrecios_valorBruto1.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			Datasp_venInformeListaPrecios_valorBruto1.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Datasp_venInformeListaPrecios_valorBruto1.Font = new System.Drawing.Font("Arial", 8F);
			Datasp_venInformeListaPrecios_valorBruto1.Guid = null;
			Datasp_venInformeListaPrecios_valorBruto1.Indicator = null;
      Datasp_venInformeListaPrecios_valorBruto1.Interaction = null;
			Datasp_venInformeListaPrecios_valorBruto1.Margins = new StiMargins(0, 0, 0, 0);
			Datasp_venInformeListaPrecios_valorBruto1.TextBrush = new StiSolidBrush(System.Drawing.Color.Black);
			Datasp_venInformeListaPrecios_valorBruto1.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, @",", 2, @".", 3, true, false, @" ");
			Datasp_venInformeListaPrecios_valorBruto1.TextOptions = new StiTextOptions(false, false, true, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			Datasp_venInformeListaPrecios.Components.Add(Datasp_venInformeListaPrecios_valorBruto1);
			Datasp_venInformeListaPrecios.Guid = null;
      Datasp_venInformeListaPrecios.Interaction = null;
			Datasp_venInformeListaPrecios.MasterComponent = null;
			Page1.Components.Add(Datasp_venInformeListaPrecios);
			FooterBand1 = new StiFooterBand();
			FooterBand1.ClientRectangle = new RectangleD(0, 6.71, 19, 1.2);
			FooterBand1.Name = "FooterBand1";
			FooterBand1.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			FooterBand1.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Text1 = new StiText();
			Text1.ClientRectangle = new RectangleD(0, 0.29, 14.4, 0.6);
			Text1.HorAlignment = StiTextHorAlignment.Right;
			Text1.Name = "Text1";
			Text1.GetValue += new StiGetValueEventHandler(this.Text1__GetValue);
			Text1.Type = StiSystemTextType.Expression;
      Text1.VertAlignment = StiVertAlignment.Center;
			Text1.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			Text1.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Text1.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			Text1.Guid = null;
			Text1.Indicator = null;
      Text1.Interaction = null;
			Text1.Margins = new StiMargins(0, 0, 0, 0);
			Text1.TextBrush = new StiSolidBrush(System.Drawing.Color.Black);
			Text1.TextOptions = new StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			FooterBand1.Components.Add(Text1);
			Text8 = new StiText();
			Text8.ClientRectangle = new RectangleD(15.4, 0.29, 3.6, 0.6);
			Text8.Name = "Text8";
			Text8.GetValue += new StiGetValueEventHandler(this.Text8__GetValue);
			Text8.Type = StiSystemTextType.Totals;
			Text8.Border = new StiBorder(StiBorderSides.None, System.Drawing.Color.Black, 1, StiPenStyle.Solid, false, 4, new StiSolidBrush(System.Drawing.Color.Black), false);
			Text8.Brush = new StiSolidBrush(System.Drawing.Color.Transparent);
			Text8.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			Text8.Guid = null;
			Text8.Indicator = null;
      Text8.Interaction = null;
			Text8.Margins = new StiMargins(0, 0, 0, 0);
			Text8.TextBrush = new StiSolidBrush(System.Drawing.Color.Black);
			Text8.TextFormat = new Stimulsoft.Report.Components.TextFormats.StiNumberFormatService(1, @",", 2, @".", 3, true, false, @" ");
			Text8.TextOptions = new StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
			FooterBand1.Components.Add(Text8);
			HorizontalLinePrimitive1 = new StiHorizontalLinePrimitive();
			HorizontalLinePrimitive1.ClientRectangle = new RectangleD(14.8, 0.09, 4.2, 0.0254);
			HorizontalLinePrimitive1.Color = System.Drawing.Color.Black;
			HorizontalLinePrimitive1.Name = "HorizontalLinePrimitive1";
			HorizontalLinePrimitive1.EndCap = new StiCap(10, StiCapStyle.None, 10, true, System.Drawing.Color.Black);
			HorizontalLinePrimitive1.Guid = null;
      HorizontalLinePrimitive1.Interaction = null;
			HorizontalLinePrimitive1.StartCap = new StiCap(10, StiCapStyle.None, 10, true, System.Drawing.Color.Black);
			FooterBand1.Components.Add(HorizontalLinePrimitive1);
			FooterBand1.Guid = null;
      FooterBand1.Interaction = null;
			Page1.Components.Add(FooterBand1);
      Page1.ExcelSheetValue = null;
      Page1.Interaction = null;
			Page1.Margins = new StiMargins(1, 1, 1, 1);
      Page1_Watermark = new Stimulsoft.Report.Components.StiWatermark();
			Page1_Watermark.Font = new System.Drawing.Font("Arial", 100F);
			Page1_Watermark.Image = null;
			Page1_Watermark.TextBrush = new StiSolidBrush(System.Drawing.Color.FromArgb(50, 0, 0, 0));
      Report_PrinterSettings = new Stimulsoft.Report.Print.StiPrinterSettings();
      this.PrinterSettings = Report_PrinterSettings;
      this.AggregateFunctions = new object[] {
			        Text8_Sum};
			Page1.Report = this;
			Page1.Watermark = Page1_Watermark;
			ReportTitleBand1.Page = Page1;
			ReportTitleBand1.Parent = Page1;
			Text5.Page = Page1;
			Text5.Parent = ReportTitleBand1;
			Text32.Page = Page1;
			Text32.Parent = ReportTitleBand1;
			Text34.Page = Page1;
			Text34.Parent = ReportTitleBand1;
			Text35.Page = Page1;
			Text35.Parent = ReportTitleBand1;
			HeaderBand1.Page = Page1;
			HeaderBand1.Parent = Page1;
			Text2.Page = Page1;
			Text2.Parent = HeaderBand1;
			Text3.Page = Page1;
			Text3.Parent = HeaderBand1;
			Text4.Page = Page1;
			Text4.Parent = HeaderBand1;
			Text6.Page = Page1;
			Text6.Parent = HeaderBand1;
			Text7.Page = Page1;
			Text7.Parent = HeaderBand1;
			Text9.Page = Page1;
			Text9.Parent = HeaderBand1;
			Datasp_venInformeListaPrecios.Page = Page1;
			Datasp_venInformeListaPrecios.Parent = Page1;
			Datasp_venInformeListaPrecios_codbus.Page = Page1;
			Datasp_venInformeListaPrecios_codbus.Parent = Datasp_venInformeListaPrecios;
			Datasp_venInformeListaPrecios_codbar.Page = Page1;
			Datasp_venInformeListaPrecios_codbar.Parent = Datasp_venInformeListaPrecios;
			Datasp_venInformeListaPrecios_nomart.Page = Page1;
			Datasp_venInformeListaPrecios_nomart.Parent = Datasp_venInformeListaPrecios;
			Datasp_venInformeListaPrecios_rf1.Page = Page1;
			Datasp_venInformeListaPrecios_rf1.Parent = Datasp_venInformeListaPrecios;
			Datasp_venInformeListaPrecios_valor1.Page = Page1;
			Datasp_venInformeListaPrecios_valor1.Parent = Datasp_venInformeListaPrecios;
			Datasp_venInformeListaPrecios_valorBruto1.Page = Page1;
			Datasp_venInformeListaPrecios_valorBruto1.Parent = Datasp_venInformeListaPrecios;
			FooterBand1.Page = Page1;
			FooterBand1.Parent = Page1;
			Text1.Page = Page1;
			Text1.Parent = FooterBand1;
			Text8.Page = Page1;
			Text8.Parent = FooterBand1;
			HorizontalLinePrimitive1.Page = Page1;
			HorizontalLinePrimitive1.Parent = FooterBand1;
			Datasp_venInformeListaPrecios.BeginRender += new System.EventHandler(this.Datasp_venInformeListaPrecios__BeginRender);
			Datasp_venInformeListaPrecios.EndRender += new System.EventHandler(this.Datasp_venInformeListaPrecios__EndRender);
			Datasp_venInformeListaPrecios.Rendering += new System.EventHandler(this.Datasp_venInformeListaPrecios__Rendering);
      this.Pages.Clear();
			this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
			        Page1});
			sp_venInformeListaPrecios.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
			        new Stimulsoft.Report.Dictionary.StiDataColumn("codbus", "codbus", "codbus", typeof(string)),
			        new Stimulsoft.Report.Dictionary.StiDataColumn("codbar", "codbar", "codbar", typeof(string)),
			        new Stimulsoft.Report.Dictionary.StiDataColumn("nomart", "nomart", "nomart", typeof(string)),
			        new Stimulsoft.Report.Dictionary.StiDataColumn("rf1", "rf1", "rf1", typeof(decimal)),
			        new Stimulsoft.Report.Dictionary.StiDataColumn("valor1", "valor1", "valor1", typeof(decimal)),
			        new Stimulsoft.Report.Dictionary.StiDataColumn("valorBruto1", "valorBruto1", "valorBruto1", typeof(decimal)),
			        new Stimulsoft.Report.Dictionary.StiDataColumn("IVA", "IVA", "IVA", typeof(decimal))});
			sp_venInformeListaPrecios.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
			        new Stimulsoft.Report.Dictionary.StiDataParameter("@Lista", 22, 100),
			        new Stimulsoft.Report.Dictionary.StiDataParameter("@Familia", 22, 100),
			        new Stimulsoft.Report.Dictionary.StiDataParameter("@SubFamilia", 22, 100)});
			this.DataSources.Add(sp_venInformeListaPrecios);
			sp_venInformeListaPrecios.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
			sp_Registro_Sel.Columns.AddRange(new Stimulsoft.Report.Dictionary.StiDataColumn[] {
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
			sp_Registro_Sel.Parameters.AddRange(new Stimulsoft.Report.Dictionary.StiDataParameter[] {
			        new Stimulsoft.Report.Dictionary.StiDataParameter("@RutEmpresa", 8, 0)});
			this.DataSources.Add(sp_Registro_Sel);
			sp_Registro_Sel.Type = Stimulsoft.Report.Dictionary.StiSqlSourceType.StoredProcedure;
			this.Dictionary.Databases.Add(new Stimulsoft.Report.Dictionary.StiSqlDatabase("Conexión", "Conexión", "Integrated Security=False;Data Source=dbserver.example\\SQLEXPRESS;Initial Catal" +
			            "og=VENTAS_11111111;Persist Security Info=True;User ID=" +
			                "<user>", false));
			sp_venInformeListaPrecios.Connecting += new System.EventHandler(this.Getsp_venInformeListaPrecios_SqlCommand);
			sp_Registro_Sel.Connecting += new System.EventHandler(this.Getsp_Registro_Sel_SqlCommand);
		}

		/// <summary>
		/// Assigned in InitializeComponent and read by the data band's handlers while rows are
		/// rendered.
		/// </summary>
		public sp_venInformeListaPreciosDataSource sp_venInformeListaPrecios;
		public sp_Registro_SelDataSource sp_Registro_Sel;

		/// <summary>
		/// Attached to the source's Connecting event, so it runs before the query executes; the
		/// parameter names in the command text must match those added in InitializeComponent or the
		/// lookups by name fail.
		/// </summary>
		public void Getsp_venInformeListaPrecios_SqlCommand(object sender, System.EventArgs e)
		{
			sp_venInformeListaPrecios.SqlCommand = "execute sp_venInformeListaPrecios @Lista, @Familia, @SubFamilia";

			// The current field values are copied at connect time, so changes to Lista, Familia or
			// SubFamilia after the source has connected do not reach the query.
			this.sp_venInformeListaPrecios.Parameters["@Lista"].ParameterValue = this.Lista;
			this.sp_venInformeListaPrecios.Parameters["@Familia"].ParameterValue = this.Familia;
			this.sp_venInformeListaPrecios.Parameters["@SubFamilia"].ParameterValue = this.SubFamilia;
		}

		/// <summary>
		/// Same pattern as the price-list source: the command text and its single parameter are set
		/// each time the source connects.
		/// </summary>
		public void Getsp_Registro_Sel_SqlCommand(object sender, System.EventArgs e)
		{
			sp_Registro_Sel.SqlCommand = "execute sp_Registro_Sel @RutEmpresa";

			// RutEmpresa is sent as stored in the field.
			this.sp_Registro_Sel.Parameters["@RutEmpresa"].ParameterValue = this.RutEmpresa;
		}
		#endregion
	}
}
