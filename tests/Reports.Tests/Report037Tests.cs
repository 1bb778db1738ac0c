using Xunit;

namespace Reports.Tests
{
    /// <summary>Report 037 (pending and issued dispatches by client) over no database rows.</summary>
    public class Report037Tests
    {
        [Fact]
        public void Renders_the_pending_page_with_its_title_and_total()
        {
            var pages = Report029Tests.Render("VenDespachosPendientesCliente.dll", "tipo", 2, "codsuc", 0);

            Assert.Contains("Informe de Despachos Pendientes por Analisis", pages[0]);
            Assert.Contains("Total General", pages[0]);
        }
    }
}
