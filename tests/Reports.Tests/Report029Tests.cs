using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using Stimulsoft.Report;
using Stimulsoft.Report.Components;
using Xunit;

// Rendering draws with System.Drawing, which under Mono (libgdiplus) crashed the test host now and
// then when several report test classes rendered at the same time: the tests run one at a time.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace Reports.Tests
{
    /// <summary>Report 029 (quotations by article) as the program runs it, over no database rows: tipo 1 prints the issued quotations.</summary>
    public class Report029Tests
    {
        /// <summary>
        /// Loads a report assembly of the Informes folder, sets its fields by name, renders it with
        /// no database (so every SQL source is empty) and gives each rendered page's texts.
        /// </summary>
        internal static List<List<string>> Render(string assembly, params object[] fieldsAndValues)
        {
            var report = StiReport.GetReportFromAssembly(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, assembly), true);
            for (int i = 0; i + 1 < fieldsAndValues.Length; i += 2) report[(string)fieldsAndValues[i]] = fieldsAndValues[i + 1];
            report.Dictionary.Databases.Clear();
            report.Render(false);
            return report.RenderedPages.Cast<StiPage>().Select(p => p.Components.OfType<StiText>().Select(t => t.Text).ToList()).ToList();
        }

        [Fact]
        public void Renders_the_issued_quotations_page_with_its_headings_and_totals()
        {
            var pages = Render("VenCotizacionesporArticulo.dll", "tipo", 1, "codsuc", 0);

            Assert.Contains("Emitidas", pages[0]);
            Assert.Contains("Sucursal:TODAS", pages[0]);
            Assert.Contains("TOTAL GENERAL", pages[0]);
        }
    }
}
