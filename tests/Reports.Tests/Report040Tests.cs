using Xunit;

namespace Reports.Tests
{
    /// <summary>Report 040 (sales orders by business unit) over no database rows: its setup runs through InitializeComponent2 and 3.</summary>
    public class Report040Tests
    {
        [Fact]
        public void Prints_only_the_page_that_tipo_selects()
        {
            var pending = Assert.Single(Report029Tests.Render("VenPedidosUniNeg.dll", "tipo", 2, "codsuc", 0));
            var issued = Assert.Single(Report029Tests.Render("VenPedidosUniNeg.dll", "tipo", 1, "codsuc", 0));

            Assert.Contains("Informe de Pedidos Pendientes por U.Negocio", pending);
            Assert.Contains("Sucursal:TODAS", pending);
            Assert.Contains("Informe de Pedidos Emitidos por U.Negocio", issued);
            Assert.Contains("Total General", issued);
        }
    }
}
