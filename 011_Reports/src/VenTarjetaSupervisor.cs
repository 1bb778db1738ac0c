/*
 * Defines a single-page Stimulsoft report of 8.6 by 5.4 cm, laid out as a card.
 * InitializeComponent builds the page, four text boxes and a Code128 barcode, and wires each one
 * to a handler. Each handler fills its component from the public fields CodBar, TipoCargo, Nombre
 * and Codigo when the engine asks for a value.
 */
namespace Reports
{
  using System;
  using System.Collections.Generic;
  using System.Drawing;
  using System.Drawing.Printing;
  using System.Data;
  using Stimulsoft.Controls;
  using Stimulsoft.Base.Drawing;
  using Stimulsoft.Report;
  using Stimulsoft.Report.Events;
  using Stimulsoft.Report.Dialogs;
  using Stimulsoft.Report.Components;
  using System.Windows.Forms;
  using Stimulsoft.Report.Dictionary;
  using Stimulsoft.Base.Localization;
  
  /// <summary>
  /// Represents a class VenTarjetaSupervisor.
  /// </summary>
  public class VenTarjetaSupervisor : Stimulsoft.Report.StiReport
  {
    
    #region StiReport Designer generated code - do not modify
    public string CodBar;

    /// <summary>
    /// A value of 1 prints "CAJERO". Any other value, such as 0 or 2, prints "SUPERVISOR".
    /// </summary>
    public int TipoCargo;

    public string Nombre;

    public string Codigo;

    public StiPage Page1;

    public StiText TxtCargo;

    public StiText TxtNombre;

    public StiText TxtCodigo;

    public Stimulsoft.Report.BarCodes.StiBarCode CodigoGrafico;

    public StiText TxtPie;

    public StiWatermark Page1_Watermark;

    public Stimulsoft.Report.Print.StiPrinterSettings VenTarjetaSupervisor_PrinterSettings;

    #endregion StiReport Designer generated code - do not modify
    
    /// <summary>
    /// Until a caller reassigns the fields, they keep the defaults set during initialization:
    /// "123456", 1, "NOMBRE APELLIDO" and "001".
    /// </summary>
    public VenTarjetaSupervisor()
    {
      this.InitializeComponent();
    }

    #region Event handlers
    public void TxtCargo__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
    {
			e.Value = this.ToString(sender, (object) (this.TipoCargo == 1 
 ? "CAJERO" 
 : "SUPERVISOR"), true);

    }

    public void TxtNombre__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
    {
			e.Value = this.ToString(sender, (object) this.Nombre, true);

    }

    public void TxtCodigo__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
    {
			// The default Codigo "001" renders as "CODIGO: 001".
			e.Value = (object) ("CODIGO: " + this.ToString(sender, (object) this.Codigo, true));

    }

    public void CodigoGrafico__GetBarCode(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
    {
			// The barcode encodes CodBar with no prefix. ShowLabelText is false, so the value is
			// not printed under the bars.
			e.Value = this.ToString((object) this.CodBar);

    }

    public void TxtPie__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
    {
			e.Value = (object) "USO EXCLUSIVO INTERNO - NO TRANSFERIBLE";

    }
    #endregion Event handlers
    #region StiReport Designer generated code - do not modify
		#region StiReport Initialize
    private void InitializeComponent()
    {
      this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("Parametros", "", "", "", typeof(string), "", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
      this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("Parametros", "CodBar", "CodBar", "", typeof(string), "123456", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
      this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("Parametros", "TipoCargo", "TipoCargo", "", typeof(int), "1", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
      this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("Parametros", "Nombre", "Nombre", "", typeof(string), "NOMBRE APELLIDO", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
      this.Dictionary.Variables.Add(new Stimulsoft.Report.Dictionary.StiVariable("Parametros", "Codigo", "Codigo", "", typeof(string), "001", false, Stimulsoft.Report.Dictionary.StiVariableInitBy.Value, false));
      this.NeedsCompiling = false;
      this.CodBar = "123456";
      this.TipoCargo = 1;
      this.Nombre = "NOMBRE APELLIDO";
      this.Codigo = "001";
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
      this.ReportAlias = "VenTarjetaSupervisor";
      this.ReportChanged = new System.DateTime(2026, 9, 22, 0, 0, 0, 0);
      this.ReportCreated = new System.DateTime(2026, 9, 22, 0, 0, 0, 0);
      this.ReportFile = "C:\\Users\\veltevia\\Documents\\GitHub\\ventas\\Sistema de Ventas\\bin\\Debug\\Informes\\VenTarjetaSupervisor.mrt";
      this.ReportGuid = "c032cda7c9a24104bc6c81de795cbecc";
      this.ReportName = "VenTarjetaSupervisor";
      this.ReportUnit = Stimulsoft.Report.StiReportUnitType.Centimeters;
      this.ReportVersion = "2012.3.1500";
      this.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.CSharp;
      this.Page1 = new Stimulsoft.Report.Components.StiPage();
      this.Page1.Guid = "66dfd832ca9f448b9483ab12df7e5101";
      this.Page1.Name = "Page1";
      this.Page1.PageHeight = 5.4;
      this.Page1.PageWidth = 8.6;
      this.Page1.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.All, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
      this.Page1.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
      this.TxtCargo = new Stimulsoft.Report.Components.StiText();
      this.TxtCargo.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 0, 8.2, 0.9);
      this.TxtCargo.Guid = "ed3d3476d51b4a7dbf68b98dca9d2e5e";
      this.TxtCargo.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
      this.TxtCargo.Name = "TxtCargo";
      this.TxtCargo.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.TxtCargo__GetValue);
      this.TxtCargo.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
      this.TxtCargo.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
      this.TxtCargo.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
      this.TxtCargo.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
      this.TxtCargo.Font = new System.Drawing.Font("Arial", 16F, ((System.Drawing.FontStyle)(System.Drawing.FontStyle.Bold)));
      this.TxtCargo.Indicator = null;
      this.TxtCargo.Interaction = null;
      this.TxtCargo.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
      this.TxtCargo.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.White);
      this.TxtCargo.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
      this.TxtNombre = new Stimulsoft.Report.Components.StiText();
      this.TxtNombre.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 1, 8.2, 0.9);
      this.TxtNombre.Guid = "988fff66a55549babb3aae777628b576";
      this.TxtNombre.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
      this.TxtNombre.Name = "TxtNombre";
      this.TxtNombre.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.TxtNombre__GetValue);
      this.TxtNombre.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
      this.TxtNombre.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
      this.TxtNombre.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
      this.TxtNombre.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
      this.TxtNombre.Font = new System.Drawing.Font("Arial", 14F, ((System.Drawing.FontStyle)(System.Drawing.FontStyle.Bold)));
      this.TxtNombre.Indicator = null;
      this.TxtNombre.Interaction = null;
      this.TxtNombre.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
      this.TxtNombre.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
      this.TxtNombre.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, true, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
      this.TxtCodigo = new Stimulsoft.Report.Components.StiText();
      this.TxtCodigo.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 1.9, 8.2, 0.55);
      this.TxtCodigo.Guid = "8ccf4d03e8404246ab25092210c7caf8";
      this.TxtCodigo.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
      this.TxtCodigo.Name = "TxtCodigo";
      this.TxtCodigo.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.TxtCodigo__GetValue);
      this.TxtCodigo.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
      this.TxtCodigo.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
      this.TxtCodigo.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
      this.TxtCodigo.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
      this.TxtCodigo.Font = new System.Drawing.Font("Arial", 11F);
      this.TxtCodigo.Indicator = null;
      this.TxtCodigo.Interaction = null;
      this.TxtCodigo.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
      this.TxtCodigo.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
      this.TxtCodigo.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
      this.CodigoGrafico = new Stimulsoft.Report.BarCodes.StiBarCode();
      this.CodigoGrafico.BackColor = System.Drawing.Color.Transparent;
      this.CodigoGrafico.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0.6, 2.5, 7, 2);
      this.CodigoGrafico.GetBarCode += new Stimulsoft.Report.Events.StiValueEventHandler(this.CodigoGrafico__GetBarCode);
      this.CodigoGrafico.ForeColor = System.Drawing.Color.Black;
      this.CodigoGrafico.HorAlignment = Stimulsoft.Base.Drawing.StiHorAlignment.Center;
      this.CodigoGrafico.Name = "CodigoGrafico";
      this.CodigoGrafico.ShowLabelText = false;
      this.CodigoGrafico.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
      this.CodigoGrafico.BarCodeType = new Stimulsoft.Report.BarCodes.StiCode128AutoBarCodeType(13, 1);
      this.CodigoGrafico.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
      this.CodigoGrafico.Font = new System.Drawing.Font("Arial", 9F, ((System.Drawing.FontStyle)(System.Drawing.FontStyle.Bold)), System.Drawing.GraphicsUnit.Pixel);
      this.CodigoGrafico.Guid = null;
      this.CodigoGrafico.Interaction = null;
      this.TxtPie = new Stimulsoft.Report.Components.StiText();
      this.TxtPie.ClientRectangle = new Stimulsoft.Base.Drawing.RectangleD(0, 4.55, 8.2, 0.45);
      this.TxtPie.Guid = "871b52933012438fb3c7a25a60dc51f0";
      this.TxtPie.HorAlignment = Stimulsoft.Base.Drawing.StiTextHorAlignment.Center;
      this.TxtPie.Name = "TxtPie";
      this.TxtPie.GetValue += new Stimulsoft.Report.Events.StiGetValueEventHandler(this.TxtPie__GetValue);
      this.TxtPie.Type = Stimulsoft.Report.Components.StiSystemTextType.DataColumn;
      this.TxtPie.VertAlignment = Stimulsoft.Base.Drawing.StiVertAlignment.Center;
      this.TxtPie.Border = new Stimulsoft.Base.Drawing.StiBorder(Stimulsoft.Base.Drawing.StiBorderSides.None, System.Drawing.Color.Black, 1, Stimulsoft.Base.Drawing.StiPenStyle.Solid, false, 4, new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black), false);
      this.TxtPie.Brush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Transparent);
      this.TxtPie.Font = new System.Drawing.Font("Arial", 8F);
      this.TxtPie.Indicator = null;
      this.TxtPie.Interaction = null;
      this.TxtPie.Margins = new Stimulsoft.Report.Components.StiMargins(0, 0, 0, 0);
      this.TxtPie.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.Black);
      this.TxtPie.TextOptions = new Stimulsoft.Base.Drawing.StiTextOptions(false, false, false, 0, System.Drawing.Text.HotkeyPrefix.None, System.Drawing.StringTrimming.None);
      this.Page1.ExcelSheetValue = null;
      this.Page1.Interaction = null;
      this.Page1.Margins = new Stimulsoft.Report.Components.StiMargins(0.2, 0.2, 0.2, 0.2);
      this.Page1_Watermark = new Stimulsoft.Report.Components.StiWatermark();
      this.Page1_Watermark.Font = new System.Drawing.Font("Arial", 100F);
      this.Page1_Watermark.Image = null;
      this.Page1_Watermark.TextBrush = new Stimulsoft.Base.Drawing.StiSolidBrush(System.Drawing.Color.FromArgb(((int)(((byte)(50)))), 0, 0, 0));
      this.VenTarjetaSupervisor_PrinterSettings = new Stimulsoft.Report.Print.StiPrinterSettings();
      this.PrinterSettings = this.VenTarjetaSupervisor_PrinterSettings;
      this.Page1.Report = this;
      this.Page1.Watermark = this.Page1_Watermark;
      this.TxtCargo.Page = this.Page1;
      this.TxtCargo.Parent = this.Page1;
      this.TxtNombre.Page = this.Page1;
      this.TxtNombre.Parent = this.Page1;
      this.TxtCodigo.Page = this.Page1;
      this.TxtCodigo.Parent = this.Page1;
      this.CodigoGrafico.Page = this.Page1;
      this.CodigoGrafico.Parent = this.Page1;
      this.TxtPie.Page = this.Page1;
      this.TxtPie.Parent = this.Page1;
      this.Page1.Components.Clear();
      this.Page1.Components.AddRange(new Stimulsoft.Report.Components.StiComponent[] {
            this.TxtCargo,
            this.TxtNombre,
            this.TxtCodigo,
            this.CodigoGrafico,
            this.TxtPie});
      this.Pages.Clear();
      this.Pages.AddRange(new Stimulsoft.Report.Components.StiPage[] {
            this.Page1});
    }
		#endregion StiReport Initialize
    #endregion StiReport Designer generated code - do not modify
  }
}
