using Xunit;

namespace Reports.Tests
{
    /// <summary>Report 031 (extended sales ledger) over no database rows: the ledger page and the tax summary page.</summary>
    public class Report031Tests
    {
        [Fact]
        public void Renders_the_ledger_headings_and_the_summary_page()
        {
            var pages = Report029Tests.Render("VenLibro_VentaExtendido.dll", "Tipo", 0, "Sucursales", 0);

            Assert.Equal(2, pages.Count);
            Assert.Contains("Informe de ventas por fecha de emisión", pages[0]);
            Assert.Contains("CUADRO DE RESUMEN", pages[1]);
            Assert.Contains("TOTAL VENTAS\r\n", pages[1]);
        }
    }
}
