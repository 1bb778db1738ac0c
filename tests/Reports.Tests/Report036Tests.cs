using Xunit;

namespace Reports.Tests
{
    /// <summary>Report 036 (pending dispatches by business unit and analysis) over no database rows: tipo 2 prints the pending page.</summary>
    public class Report036Tests
    {
        [Fact]
        public void Renders_the_pending_page_with_its_title_and_branch_filter()
        {
            var pages = Report029Tests.Render("VenDespachosPendientesUniNeg_Analisis.dll", "tipo", 2, "codsuc", 0);

            Assert.Contains("Pedidos Pendientes Analisis/U.Negocios", pages[0]);
            Assert.Contains("Sucursal:TODAS", pages[0]);
        }
    }
}
