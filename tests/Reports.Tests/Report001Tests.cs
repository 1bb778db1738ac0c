/*
 * Renders the ReportEstadistjicaPorVendedor.dll report with MostrarRotulo set each way. It checks
 * that the single rendered page holds exactly the expected chart by name, and the Totales text in
 * both cases.
 */
using System;
using System.IO;
using System.Linq;
using Stimulsoft.Report;
using Stimulsoft.Report.Chart;
using Stimulsoft.Report.Components;
using Xunit;

namespace Reports.Tests
{
    /// <summary>Report 001 (ReportEstadistjicaPorVendedor.dll): its chart conditions print exactly one of its two charts.</summary>
    public class Report001Tests
    {
        [Theory]
        [InlineData(true, "Chart2")]
        [InlineData(false, "Chart1")]
        public void MostrarRotulo_picks_the_chart_that_prints(bool mostrarRotulo, string chart)
        {
            var report = StiReport.GetReportFromAssembly(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ReportEstadistjicaPorVendedor.dll"), true);
            // Clearing the databases lets the report render with no connection, leaving its data
            // sources empty.
            report.Dictionary.Databases.Clear();
            report["MostrarRotulo"] = mostrarRotulo;
            report.Render(false);

            var page = Assert.Single(report.RenderedPages.Cast<StiPage>());
            // Exactly one chart: true gives Chart2 and false gives Chart1.
            Assert.Equal(new[] { chart }, page.Components.OfType<StiChart>().Select(c => c.Name));
            Assert.Contains(page.Components.OfType<StiText>(), t => t.Text == "Totales");
        }
    }
}
