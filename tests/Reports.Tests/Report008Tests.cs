/*
 * Renders VenEstComplementario.dll with no database and the closing filters set as report
 * variables, then reads each rendered text by component name.
 */
using System;
using System.IO;
using System.Linq;
using Stimulsoft.Report;
using Stimulsoft.Report.Components;
using Xunit;

namespace Reports.Tests
{
    /// <summary>Report 008 (VenEstComplementario.dll) with the fields FrmCierreEstacionamiento sets.</summary>
    public class Report008Tests
    {
        [Fact]
        public void Prints_the_closing_filters_the_program_sets()
        {
            var report = StiReport.GetReportFromAssembly(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VenEstComplementario.dll"), false);
            report.Dictionary.Databases.Clear();
            report["RutEmpresa"] = 76123456;
            report["Fecha"] = new DateTime(2026, 3, 20);
            report["Caja"] = "CAJA 2";
            // Sucursal 0 is expected to print as TODAS, not as a number.
            report["Sucursal"] = 0;
            report["Operador"] = "PEDRO SOTO";
            report.Render(false);

            // ToDictionary throws on a repeated name, so each of these text names must be rendered
            // only once.
            var texts = report.RenderedPages.Cast<StiPage>().SelectMany(p => p.Components.OfType<StiText>()).ToDictionary(t => t.Name, t => t.Text);
            Assert.Equal("CAJA 2", texts["ValCaja"]);
            Assert.Equal("PEDRO SOTO", texts["ValOperador"]);
            Assert.Equal("TODAS", texts["ValSucursal"]);
            // With no rows the ticket count footer shows 0.
            Assert.Equal("0 tickets", texts["FtrCant"]);
        }
    }
}
