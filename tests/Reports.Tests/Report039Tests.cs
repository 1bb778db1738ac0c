using System;
using Xunit;

namespace Reports.Tests
{
    /// <summary>Report 039 (sales orders by article) over no database rows: the date range set as fields shows in the header.</summary>
    public class Report039Tests
    {
        [Fact]
        public void Renders_the_header_with_the_date_range_set_by_the_program()
        {
            var pages = Report029Tests.Render("VenPedidosporArticulo.dll", "FecIni", new DateTime(2026, 3, 1), "FecFin", new DateTime(2026, 3, 31));

            var page = Assert.Single(pages);
            Assert.Contains("Pedidos por Artículo", page);
            Assert.Contains("Desde\t: 01-03-2026", page);
            Assert.Contains("Hasta\t: 31-03-2026", page);
        }
    }
}
