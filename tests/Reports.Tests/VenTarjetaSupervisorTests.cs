/*
 * Loads report 011 from its assembly and sets four fields by name. It then either renders the
 * report to check the card's texts, or exports it to a temporary PDF and reads the text back with
 * PdfPig. Load is shared, so both paths see the same field values.
 */
using System;
using System.IO;
using System.Linq;
using Stimulsoft.Report;
using Stimulsoft.Report.Components;
using UglyToad.PdfPig;
using Xunit;

namespace Reports.Tests
{
    /// <summary>Report 011 as the program runs it: loaded from its assembly, fields set by name, rendered, exported.</summary>
    public class VenTarjetaSupervisorTests
    {
        private static StiReport Load(int tipoCargo)
        {
            var report = StiReport.GetReportFromAssembly(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VenTarjetaSupervisor.dll"), true);
            // TipoCargo is set as a string: the theory shows 1 rendering CAJERO and 0 rendering
            // SUPERVISOR.
            report["TipoCargo"] = tipoCargo.ToString();
            report["Nombre"] = "ANA ROJAS";
            report["Codigo"] = "042";
            report["CodBar"] = "987654";
            return report;
        }

        [Theory]
        [InlineData(1, "CAJERO")]
        [InlineData(0, "SUPERVISOR")]
        public void Renders_the_card_from_the_fields_set_by_name(int tipoCargo, string cargo)
        {
            var report = Load(tipoCargo);
            report.Render(false);

            var page = Assert.Single(report.RenderedPages.Cast<StiPage>());
            var texts = page.Components.OfType<StiText>().Select(t => t.Text).ToList();
            // The expected array fixes both the content and the order of the page's text
            // components, so adding or reordering a text fails this test.
            Assert.Equal(new[] { cargo, "ANA ROJAS", "CODIGO: 042", "USO EXCLUSIVO INTERNO - NO TRANSFERIBLE" }, texts);
        }

        [Fact]
        public void Exports_the_card_to_pdf()
        {
            var report = Load(1);
            // A unique temp name keeps runs apart, and the finally deletes the file even when an
            // assertion fails.
            var file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") + ".pdf");
            try
            {
                report.ExportDocument(StiExportFormat.Pdf, file);
                using (var pdf = PdfDocument.Open(file))
                {
                    var text = pdf.GetPage(1).Text;
                    Assert.Contains("CAJERO", text);
                    Assert.Contains("ANA ROJAS", text);
                    Assert.Contains("CODIGO: 042", text);
                }
            }
            finally { File.Delete(file); }
        }
    }
}
