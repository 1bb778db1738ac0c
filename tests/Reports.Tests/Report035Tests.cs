using Xunit;

namespace Reports.Tests
{
    /// <summary>Report 035 (sales order tracking) over no database rows: one page with each section's heading.</summary>
    public class Report035Tests
    {
        [Fact]
        public void Renders_the_order_tracking_sections()
        {
            var pages = Report029Tests.Render("Traza.dll", "RutEmpresa", 1);

            var page = Assert.Single(pages);
            Assert.Contains("DETALLE PEDIDO", page);
            Assert.Contains("PRODUCCION", page);
            Assert.Contains("DESPACHOS", page);
            Assert.Contains("FACTURACION", page);
        }
    }
}
