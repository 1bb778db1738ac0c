/*
 * Checks OfflineDataHandler.GetOfflineDataDto, which reads a JSON file given by Uri into a dto and
 * reports through its out error. On success the message is an empty string; on bad content or a
 * missing file the dto is null and the message is not empty.
 */
using System;
using System.IO;
using PeldarexOfflineDte;
using Xunit;

namespace PeldarexOfflineDte.Tests
{
    public class OfflineDataHandlerTests
    {
        private static Uri Escribir(string contenido)
        {
            // The random prefix keeps runs apart. The ";33;1200" part of the name carries the same
            // TipoDte and Folio as the first test's content.
            var ruta = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() + ";33;1200.json");
            File.WriteAllText(ruta, contenido);
            return new Uri(ruta);
        }

        [Fact]
        public void ReadsEveryFieldOfAnOfflineFile()
        {
            var uri = Escribir("{\"A\":\"cA\",\"B\":\"cB\",\"TipoDte\":33,\"Folio\":\"1200\",\"FechaEmision\":\"2024-03-05T14:30:00\","
                + "\"CorreoComercial\":\"a@b.cl\",\"NombreFormato\":\"Carta\",\"Hash\":\"h1\",\"PathDte\":\"/tmp/dte.xml\"}");

            var dto = OfflineDataHandler.GetOfflineDataDto(uri, out var error);

            Assert.Equal("", error);
            Assert.Equal(("cA", "cB", 33, "1200"), (dto.A, dto.B, dto.TipoDte, dto.Folio));
            Assert.Equal(new DateTime(2024, 3, 5, 14, 30, 0), dto.FechaEmision);
            Assert.Equal(("a@b.cl", "Carta", "h1", "/tmp/dte.xml"), (dto.CorreoComercial, dto.NombreFormato, dto.Hash, dto.PathDte));
        }

        [Fact]
        public void BrokenOrMissingFileGivesNullAndTheMessage()
        {
            // TipoDte holds text where a number is expected, so reading the file fails.
            var dto = OfflineDataHandler.GetOfflineDataDto(Escribir("{\"TipoDte\":\"treinta y tres\"}"), out var error);
            Assert.Null(dto);
            Assert.NotEqual("", error);

            // A fresh Guid names a file that is never written.
            dto = OfflineDataHandler.GetOfflineDataDto(new Uri(Path.Combine(Path.GetTempPath(), "no-existe-" + Guid.NewGuid())), out error);
            Assert.Null(dto);
            Assert.NotEqual("", error);
        }
    }
}
