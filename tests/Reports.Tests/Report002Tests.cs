/*
 * Builds the "Datos" data set in memory, registers it with RegData and renders Cotizacion.dll. It
 * checks the heading built from the folio and one detail text per Detalle row.
 */
using System;
using System.Data;
using System.IO;
using System.Linq;
using Stimulsoft.Report;
using Stimulsoft.Report.Components;
using Xunit;

namespace Reports.Tests
{
    /// <summary>Report 002 (Cotizacion.dll): a quotation printed from the "Datos" data set the program registers.</summary>
    public class Report002Tests
    {
        [Fact]
        public void Prints_the_folio_and_one_line_per_detail_row()
        {
            // The DataSet name, table names and column names must match what the report binds to,
            // or its texts come out empty.
            var datos = new DataSet("Datos");
            var encabezado = datos.Tables.Add("Encabezado");
            encabezado.Columns.Add("FOLIO", typeof(int));
            encabezado.Rows.Add(1234);
            var detalle = datos.Tables.Add("Detalle");
            detalle.Columns.Add("Codigo_Articulo");
            detalle.Columns.Add("Descripcion_Articulo");
            detalle.Rows.Add("A1", "TORNILLO");
            detalle.Rows.Add("B2", "TUERCA");

            var report = StiReport.GetReportFromAssembly(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Cotizacion.dll"), true);
            report.RegData(datos);
            report.Render(false);

            var texts = report.RenderedPages.Cast<StiPage>().SelectMany(p => p.Components.OfType<StiText>()).ToList();
            // Texto26 joins the heading words to FOLIO, so 1234 gives "COTIZACION 1234".
            Assert.Equal("COTIZACION 1234", texts.Single(t => t.Name == "Texto26").Text);
            // One Text8 per Detalle row, in row order: two rows give exactly these two
            // descriptions.
            Assert.Equal(new[] { "TORNILLO", "TUERCA" }, texts.Where(t => t.Name == "Text8").Select(t => t.Text));
        }
    }
}
