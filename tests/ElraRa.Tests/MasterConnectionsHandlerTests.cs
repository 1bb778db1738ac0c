/*
 * Checks, through reflection, that the program's connections file reads back what was saved, skips
 * bad lines, stops at a repeated name, and reads empty or fails to save in a missing folder.
 */
using System;
using System.Collections.Generic;
using System.IO;
using Xunit;

namespace ElraRa.Tests
{
    /// <summary>configA.peldarex: one "name&&&connection" pair a line.</summary>
    public class MasterConnectionsHandlerTests
    {
        // The class is internal to the program, so it is reached by name.
        private static readonly Type Handler = typeof(FrmMenuPrincipal).Assembly.GetType("ElraRa.MasterConnectionsHandler");

        private static Dictionary<string, string> Leer(string path) =>
            (Dictionary<string, string>)Handler.GetMethod("GetAllLogConnections").Invoke(null, new object[] { path });

        private static bool Guardar(string path, Dictionary<string, string> pares) =>
            (bool)Handler.GetMethod("SaveAllLogConnections").Invoke(null, new object[] { path, pares });

        [Fact]
        public void SavedConnectionsAreReadBack()
        {
            var path = Path.GetTempFileName();
            var pares = new Dictionary<string, string> { { "cA1", "Data Source=x;Initial Catalog=a" }, { "cA2", "b" } };

            Assert.True(Guardar(path, pares));
            Assert.Equal(pares, Leer(path));
        }

        [Fact]
        public void LinesNotSplittingInTwoAreSkippedAndADuplicateEndsTheReading()
        {
            var path = Path.GetTempFileName();
            File.WriteAllLines(path, new[] { "a&&&1", "", "b&&&x&&&y", "sin separador", "c&&&3", "a&&&9", "d&&&4" });

            // Traced: "a&&&1" is kept; the empty line and "sin separador" have no separator and
            // "b&&&x&&&y" splits in three, so they are skipped; "c&&&3" is kept; "a&&&9" repeats
            // a, so neither it nor "d&&&4" after it is read.
            Assert.Equal(new Dictionary<string, string> { { "a", "1" }, { "c", "3" } }, Leer(path));
        }

        [Fact]
        public void AMissingFileReadsEmptyAndAnUnwritablePathSavesNothing()
        {
            // The folder named by a new Guid does not exist, so the file can be neither read nor
            // created.
            var missing = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString(), "configA.peldarex");

            Assert.Empty(Leer(missing));
            Assert.False(Guardar(missing, new Dictionary<string, string> { { "a", "1" } }));
        }
    }
}
