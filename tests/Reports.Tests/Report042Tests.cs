using Xunit;

namespace Reports.Tests
{
    /// <summary>Report 042 (yearly summary of sales orders) over no database rows: the bands that InitializeComponent3 joins.</summary>
    public class Report042Tests
    {
        [Fact]
        public void Renders_the_month_and_seller_tables()
        {
            var pages = Report029Tests.Render("VenResumenAnualPedidos.dll", "periodo", 2026);

            var page = Assert.Single(pages);
            Assert.Contains("RESUMEN ANUAL DE PEDIDOS", page);
            Assert.Contains("PEDIDOS POR MES", page);
            Assert.Contains("PEDIDOS POR VENDEDOR", page);
            Assert.Contains("Diciembre", page);
        }
    }
}
