/*
 * Builds the voucher's layout in code: InitializeComponent makes one page with three centred text
 * boxes and a Code 128 bar code. It hooks each of them to a handler that reads the public fields
 * when the report renders. Because of that, a field set after construction still shows in the
 * print.
 */
namespace Reports
{
    using System;
    using Stimulsoft.Base.Drawing;
    using Stimulsoft.Report;
    using Stimulsoft.Report.Components;

    /// <summary>
    /// The parking entry voucher: the stay's entry date and time, its plate and its ticket number as a bar code with
    /// its digits under it, on one 8 cm page. The caller sets fechaIngreso, patente and codEstacionamiento (the ticket's
    /// 12 digits) before printing.
    /// </summary>
    public class VenValeEstacionamiento : StiReport
    {
        public DateTime fechaIngreso;
        public string patente;
        public string codEstacionamiento;

        public StiPage Page1;
        public StiText TxtTitulo;
        public StiText TxtIngreso;
        public StiText TxtPatente;
        public Stimulsoft.Report.BarCodes.StiBarCode CodigoBarra;

        public VenValeEstacionamiento()
        {
            this.InitializeComponent();
        }

        public void TxtTitulo__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "VALE DE ESTACIONAMIENTO";
        }

        public void TxtIngreso__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            // HH is a 24-hour clock, so an entry at 2:05 pm prints as 14:05.
            e.Value = "Ingreso: " + this.fechaIngreso.ToString("dd/MM/yyyy HH:mm");
        }

        public void TxtPatente__GetValue(object sender, Stimulsoft.Report.Events.StiGetValueEventArgs e)
        {
            e.Value = "Patente: " + this.ToString(this.patente);
        }

        public void CodigoBarra__GetBarCode(object sender, Stimulsoft.Report.Events.StiValueEventArgs e)
        {
            e.Value = this.ToString(this.codEstacionamiento);
        }

        private StiText Texto(string nombre, double top, float tamano, Stimulsoft.Report.Events.StiGetValueEventHandler valor)
        {
            var texto = new StiText();
            texto.Name = nombre;
            // Each box is as wide as the 7.6 cm between the margins (8 cm page less 0.2 cm on each
            // side) and 0.7 cm tall, so only top moves it.
            texto.ClientRectangle = new RectangleD(0, top, 7.6, 0.7);
            texto.HorAlignment = StiTextHorAlignment.Center;
            texto.Font = new System.Drawing.Font("Arial", tamano, System.Drawing.FontStyle.Bold);
            texto.GetValue += valor;
            texto.Page = this.Page1;
            texto.Parent = this.Page1;
            return texto;
        }

        /// <summary>
        /// The defaults are the moment of construction and empty strings, so a field the caller
        /// never sets prints that time or nothing at all.
        /// </summary>
        private void InitializeComponent()
        {
            this.fechaIngreso = DateTime.Now;
            this.patente = "";
            this.codEstacionamiento = "";
            this.EngineVersion = Stimulsoft.Report.Engine.StiEngineVersion.EngineV2;
            this.ReportAlias = "VenValeEstacionamiento";
            this.ReportName = "VenValeEstacionamiento";
            this.ReportUnit = StiReportUnitType.Centimeters;
            this.ScriptLanguage = StiReportLanguageType.CSharp;
            this.Page1 = new StiPage();
            this.Page1.Name = "Page1";
            this.Page1.PageWidth = 8;
            this.Page1.PageHeight = 6;
            this.Page1.Margins = new StiMargins(0.2, 0.2, 0.2, 0.2);
            this.Page1.Report = this;
            this.TxtTitulo = this.Texto("TxtTitulo", 0, 11F, this.TxtTitulo__GetValue);
            this.TxtIngreso = this.Texto("TxtIngreso", 0.8, 10F, this.TxtIngreso__GetValue);
            this.TxtPatente = this.Texto("TxtPatente", 1.5, 14F, this.TxtPatente__GetValue);
            this.CodigoBarra = new Stimulsoft.Report.BarCodes.StiBarCode();
            this.CodigoBarra.Name = "CodigoBarra";
            this.CodigoBarra.ClientRectangle = new RectangleD(0.3, 2.4, 7, 2);
            this.CodigoBarra.HorAlignment = StiHorAlignment.Center;
            this.CodigoBarra.BarCodeType = new Stimulsoft.Report.BarCodes.StiCode128AutoBarCodeType(13, 1);
            this.CodigoBarra.GetBarCode += this.CodigoBarra__GetBarCode;
            this.CodigoBarra.Page = this.Page1;
            this.CodigoBarra.Parent = this.Page1;
            this.Page1.Components.AddRange(new StiComponent[] { this.TxtTitulo, this.TxtIngreso, this.TxtPatente, this.CodigoBarra });
            this.Pages.Clear();
            this.Pages.AddRange(new StiPage[] { this.Page1 });
        }
    }
}
