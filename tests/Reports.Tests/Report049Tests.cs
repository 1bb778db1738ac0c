/*
 * Renders report 049 for sellers 5 to 12 with no rows, then checks the seller range heading,
 * zeroed totals and that everything fits on one page.
 */
using System.Linq;
using Xunit;

namespace Reports.Tests
{
    /// <summary>Report 049 (sales by seller and article) over no database rows.</summary>
    public class Report049Tests
    {
        [Fact]
        public void Passes_the_seller_range_to_the_query_and_closes_the_totals()
        {
            var pages = Report029Tests.Render("VenVentasPorVendedorArticulos.dll", "CODVENINI", 5, "CODVENFIN", 12);

            var page = Assert.Single(pages);
            Assert.Contains("Vendedor : 5 Al 12", page);
            var total = page.IndexOf("TOTAL FINAL");
            // With no rows, five of the six texts right after the TOTAL FINAL label read 0.
            Assert.Equal(5, page.Skip(total + 1).Take(6).Count(t => t == "0"));
            Assert.Contains("Page 1 of 1", page);
        }
    }
}
