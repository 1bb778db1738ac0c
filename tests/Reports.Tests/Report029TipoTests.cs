using Xunit;

namespace Reports.Tests
{
    /// <summary>Report 029: each page's condition switches it off unless tipo asks for it.</summary>
    public class Report029TipoTests
    {
        [Fact]
        public void Tipo_prints_only_its_own_page()
        {
            var pages = Report029Tests.Render("VenCotizacionesporArticulo.dll", "tipo", 3, "codsuc", 0);

            var page = Assert.Single(pages);
            Assert.Contains("Abiertas", page);
            Assert.DoesNotContain("Emitidas", page);
        }
    }
}
