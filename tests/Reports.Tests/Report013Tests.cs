/*
 * Renders pvtcierrecaja300.dll with no database for each CierreCiego value. It checks that the
 * title always prints while the sales and payment totals print only when CierreCiego is 0.
 */
using System;
using System.IO;
using System.Linq;
using Stimulsoft.Report;
using Stimulsoft.Report.Components;
using Xunit;

namespace Reports.Tests
{
    /// <summary>Report 013 (pvtcierrecaja300.dll), the cash closing: a blind closing hides every section with amounts.</summary>
    public class Report013Tests
    {
        [Theory]
        [InlineData(0, true)]
        [InlineData(1, false)]
        public void A_blind_closing_hides_the_amounts(int cierreCiego, bool amountsShown)
        {
            var report = StiReport.GetReportFromAssembly(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "pvtcierrecaja300.dll"), false);
            report.Dictionary.Databases.Clear();
            // 0 expects the totals to print and 1 expects them to be hidden.
            report["CierreCiego"] = cierreCiego;
            report.Render(false);

            var texts = report.RenderedPages.Cast<StiPage>().SelectMany(p => p.Components.OfType<StiText>()).Select(t => t.Text).ToList();
            Assert.Contains("CIERRE DE CAJA", texts);
            // Matches whole texts, so a longer text that merely contains these words does not
            // count.
            Assert.Equal(amountsShown, texts.Contains("TOTAL VENTAS"));
            Assert.Equal(amountsShown, texts.Contains("TOTAL PAGOS"));
        }
    }
}
