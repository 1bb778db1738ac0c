/*
 * Renders VenMargenesVenta.dll over a single SELECT row fed through SqlRows and checks the margin
 * over cost printed in Text379.
 */
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using Xunit;

namespace Reports.Tests
{
    /// <summary>Report 032 (sales margins) over rows given as SELECTs.</summary>
    public class Report032Tests
    {
        [Fact]
        public void The_voucher_seller_page_gives_the_family_margin_over_cost()
        {
            using (var sql = new SqlRows())
            {
                // The dictionary maps the data source name to the SELECT that supplies its rows;
                // after it come the report variables tipo 6 and Calculo 0.
                var pages = sql.Render("VenMargenesVenta.dll", new Dictionary<string, string>
                {
                    ["sp_venMargenVentas"] = "SELECT 1 AS codVenVale, 'ANA ROJAS' AS nomVenVale, 'F1' AS codfam, 'HERRAMIENTAS' AS nomfam, " +
                        "'S1' AS codsub, 'MANUALES' AS nomsub, 'A1' AS codbus, 'MARTILLO' AS nomart, 1 AS cantidad, 1000 AS pretot, " +
                        "0 AS descuento, 1000 AS precioventa, 800 AS totalcosto",
                }, "tipo", 6, "Calculo", 0);

                // (1000 - 800) / 800
                Assert.Equal(string.Format(CultureInfo.CurrentCulture, "{0:0.00%}", 0.25m),
                    pages.SelectMany(p => p).Single(t => t.Key == "Text379").Value);
            }
        }
    }
}
