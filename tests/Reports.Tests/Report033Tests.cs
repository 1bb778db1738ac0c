/*
 * Feeds VenMargenesVentaArticulos.dll two rows through SqlRows. One row sells 1000 at a cost of
 * 800 (margin 200). The other sells 0 at a cost of 100 (margin -100). With Calculo 1 the two rows
 * sit in different subfamilies and the check reads Text203. With Calculo 0 they sit in different
 * families and the check reads Text232. In both tests, the group whose sales add up to 0 must
 * print a blank margin while the other prints one.
 */
using System.Collections.Generic;
using System.Linq;
using Xunit;

namespace Reports.Tests
{
    /// <summary>Report 033 (sales margins by family, subfamily and article) over rows given as SELECTs.</summary>
    public class Report033Tests
    {
        [Fact]
        public void A_subfamily_whose_sales_add_up_to_zero_prints_an_empty_margin()
        {
            using (var sql = new SqlRows())
            {
                var pages = sql.Render("VenMargenesVentaArticulos.dll", new Dictionary<string, string>
                {
                    ["sp_venMargenVentas"] = "SELECT 'F1' AS codfam, 'HERRAMIENTAS' AS nomfam, 'S1' AS codsub, 'MANUALES' AS nomsub, " +
                        "'A1' AS codbus, 'MARTILLO' AS nomart, 1 AS cantidad, 1000 AS pretot, 0 AS descuento, 1000 AS precioventa, " +
                        "800 AS totalcosto, 200 AS MARGEN " +
                        "UNION ALL SELECT 'F1', 'HERRAMIENTAS', 'S2', 'REGALOS', 'G1', 'LLAVERO', 1, 0, 0, 0, 100, -100",
                }, "Calculo", 1);

                // Two margins are expected, one per subfamily, in row order: S1 first and S2
                // second.
                var margins = pages.SelectMany(p => p).Where(t => t.Key == "Text203").Select(t => t.Value).ToList();
                Assert.Equal(2, margins.Count);
                Assert.False(string.IsNullOrWhiteSpace(margins[0]));
                Assert.True(string.IsNullOrWhiteSpace(margins[1]));
            }
        }

        [Fact]
        public void A_family_whose_sales_add_up_to_zero_prints_an_empty_margin()
        {
            using (var sql = new SqlRows())
            {
                var pages = sql.Render("VenMargenesVentaArticulos.dll", new Dictionary<string, string>
                {
                    ["sp_venMargenVentas"] = "SELECT 'F1' AS codfam, 'HERRAMIENTAS' AS nomfam, 'S1' AS codsub, 'MANUALES' AS nomsub, " +
                        "'A1' AS codbus, 'MARTILLO' AS nomart, 1 AS cantidad, 1000 AS pretot, 0 AS descuento, 1000 AS precioventa, " +
                        "800 AS totalcosto, 200 AS MARGEN " +
                        "UNION ALL SELECT 'F2', 'REGALOS', 'S2', 'REGALOS', 'G1', 'LLAVERO', 1, 0, 0, 0, 100, -100",
                }, "Calculo", 0);

                // Two family margins in row order: F1 has one and F2's is blank.
                var margins = pages.SelectMany(p => p).Where(t => t.Key == "Text232").Select(t => t.Value).ToList();
                Assert.Equal(2, margins.Count);
                Assert.False(string.IsNullOrWhiteSpace(margins[0]));
                Assert.True(string.IsNullOrWhiteSpace(margins[1]));
            }
        }
    }
}
