using Xunit;

namespace Reports.Tests
{
    /// <summary>Report 038 (issued and pending orders by article) over no database rows.</summary>
    public class Report038Tests
    {
        [Fact]
        public void Renders_the_issued_page_with_its_title_and_filters()
        {
            var pages = Report029Tests.Render("VenDespachosPendientesArticulo.dll", "tipo", 1, "codsuc", 0);

            Assert.Contains("Pedidos Emitidos por Articulo", pages[0]);
            Assert.Contains("TODAS", pages[0]);
        }
    }
}
