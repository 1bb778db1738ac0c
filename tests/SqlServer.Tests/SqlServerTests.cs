/*
 * Runs SQL through System.Data.SqlClient against one SqlServer program shared by the whole class.
 * The tests cover T-SQL rewriting, batches, stored procedures, error numbers, cross-database
 * names, system views, xp_cmdshell and passphrase encryption. The tests share the fixture's
 * databases, so inserts into Clientes and Ventas are deleted again before a test ends. Open
 * connects every test, while Fill and Lines turn commands into tables and joined text.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using Xunit;

namespace SqlServer.Tests
{
    /// <summary>Talks to the stand-in through System.Data.SqlClient, as the program does under Mono.</summary>
    public class SqlServerTests : IClassFixture<ServerFixture>
    {
        readonly ServerFixture server;

        public SqlServerTests(ServerFixture server) { this.server = server; }

        /// <summary>
        /// Opens on Tienda unless another database is named, and the caller disposes the
        /// connection.
        /// </summary>
        SqlConnection Open(string database = "Tienda")
        {
            var c = new SqlConnection(server.ConnectionString(database));
            c.Open();
            return c;
        }

        static DataTable Fill(SqlCommand cmd)
        {
            var dt = new DataTable();
            // The adapter names unnamed columns Column1, Column2 and so on, unlike a raw reader.
            new SqlDataAdapter(cmd).Fill(dt);
            return dt;
        }

        [Fact]
        public void Select_RewritesTSqlFunctions()
        {
            using (var c = Open())
            {
                var cmd = new SqlCommand(
                    "SELECT TOP(1) [nombre] + ' (' + rut + ')' AS etiqueta, ISNULL(NULL, saldo) AS saldo, " +
                    "CONVERT(varchar(10), CONVERT(datetime, '05/03/2024', 103), 105) AS f105, " +
                    "CONVERT(varchar, CAST('2024-03-05 14:07:09' AS datetime), 22) AS f22, " +
                    "DATEDIFF(day, '2024-03-01', DATEADD(month, 1, '2024-03-01')) AS dias, " +
                    "LTRIM(RTRIM(N'  x  ')) AS recortado, CAST(saldo AS int) + 1 AS suma, GETDATE() AS ahora " +
                    "FROM dbo.Clientes WHERE nombre LIKE '%' + @buscar + '%' ORDER BY id DESC", c);
                cmd.Parameters.AddWithValue("@buscar", "an");
                // Worked values: style 103 reads the day first and style 105 writes
                // day-month-year. DATEDIFF across the one month added to the first of March is 31
                // days. CAST of 10.5 to int truncates to 10, so suma is 11.
                var row = Fill(cmd).Rows[0];
                Assert.Equal("Ana (1-9)", row["etiqueta"]);
                Assert.Equal(10.5m, row["saldo"]);
                Assert.Equal("05-03-2024", row["f105"]);
                // Style 22 is month/day/two-digit year with a 12-hour clock, so 14:07:09 becomes
                // 02:07:09 PM.
                Assert.Equal("03/05/24 02:07:09 PM", row["f22"]);
                Assert.Equal(31, row["dias"]);
                Assert.Equal("x", row["recortado"]);
                Assert.Equal(11, row["suma"]);
                Assert.IsType<DateTime>(row["ahora"]);
            }
        }

        [Fact]
        public void Select_KeepsANumericAliasAndLeavesAnExpressionUnnamed()
        {
            using (var c = Open())
            using (var r = new SqlCommand("SELECT 5 AS [1], 7", c).ExecuteReader())
            {
                Assert.Equal("1", r.GetName(0));
                // The reader gives an unnamed expression an empty name;
                // Select_NamesANumberAliasButNotANumber shows Fill turning it into Column1.
                Assert.Equal("", r.GetName(1));
            }
        }

        [Fact]
        public void Batch_InsertsAndReturnsIdentity()
        {
            using (var c = Open())
            {
                var cmd = new SqlCommand("INSERT INTO Clientes (rut, nombre) VALUES (@rut, 'Nuevo'); SELECT SCOPE_IDENTITY()", c);
                // A random rut avoids the duplicate-key error on rut that DuplicateKey_Raises2627
                // shows.
                cmd.Parameters.AddWithValue("@rut", "9-" + Guid.NewGuid().ToString("N").Substring(0, 6));
                int id = Convert.ToInt32(cmd.ExecuteScalar());
                Assert.True(id > 2);
                // Only the first result set is read; the @@IDENTITY set is left unread.
                var check = new SqlCommand("SELECT rut FROM Clientes WHERE id = " + id + "; SELECT @@IDENTITY", c);
                using (var r = check.ExecuteReader())
                {
                    Assert.True(r.Read());
                    Assert.Equal(cmd.Parameters[0].Value, r.GetString(0));
                }
                // Removing the row means later tests see only the seeded clients.
                Assert.Equal(1, new SqlCommand("DELETE Clientes WHERE id = " + id, c).ExecuteNonQuery());
            }
        }

        [Fact]
        public void IfNotExists_InsertsThenUpdates()
        {
            const string sql = "IF NOT EXISTS (SELECT 1 FROM Ventas WHERE numero = @n) BEGIN INSERT INTO Ventas (numero, rut, total) VALUES (@n, '2-7', @t) END " +
                               "ELSE BEGIN UPDATE Ventas SET total = total + @t WHERE numero = @n END";
            using (var c = Open())
            {
                // The first pass inserts numero 50 with 100, and the second finds it and adds 100.
                // Each pass affects one row, so the total is 200.
                for (int i = 0; i < 2; i++)
                {
                    var cmd = new SqlCommand(sql, c);
                    cmd.Parameters.AddWithValue("@n", 50);
                    cmd.Parameters.AddWithValue("@t", 100m);
                    Assert.Equal(1, cmd.ExecuteNonQuery());
                }
                Assert.Equal(200m, new SqlCommand("SELECT total FROM Ventas WHERE numero = 50", c).ExecuteScalar());
                // Deleted so that other tests count only the seeded Ventas rows.
                new SqlCommand("DELETE FROM Ventas WHERE numero = 50", c).ExecuteNonQuery();
            }
        }

        [Fact]
        public void Where_ComparesTextWithoutCaseAndDatesByValue()
        {
            using (var c = Open())
            {
                // The upper-case value with a trailing space still matches the seeded name: case
                // is ignored, and trailing spaces are padded away as SQL Server does when
                // comparing.
                Assert.Equal("Ana", new SqlCommand("SELECT nombre FROM Clientes WHERE nombre = 'ANA '", c).ExecuteScalar());
                // CONVERT to DATE drops the time, so any time on the bound's day still falls
                // within the upper bound.
                var cmd = new SqlCommand("SELECT COUNT(*) FROM Ventas WHERE fecha >= @d AND CONVERT(DATE, fecha) <= '2024-04-01'", c);
                cmd.Parameters.AddWithValue("@d", new DateTime(2024, 3, 20));
                Assert.Equal(2, cmd.ExecuteScalar());
            }
        }

        [Fact]
        public void StoredProcedure_TakesParametersAndReturnsOutputAndStatus()
        {
            using (var c = Open())
            {
                var cmd = new SqlCommand("sp_VentasCliente", c) { CommandType = CommandType.StoredProcedure };
                cmd.Parameters.AddWithValue("@rut", "1-9");
                cmd.Parameters.AddWithValue("@desde", new DateTime(2024, 3, 10));
                // Output and return-value parameters are filled only after the result set is
                // consumed, which Fill does before their values are read here.
                var total = cmd.Parameters.Add("@total", SqlDbType.Money);
                total.Direction = ParameterDirection.Output;
                var status = cmd.Parameters.Add("@return", SqlDbType.Int);
                status.Direction = ParameterDirection.ReturnValue;
                var dt = Fill(cmd);
                Assert.Equal(1, dt.Rows.Count);
                Assert.Equal(2, dt.Rows[0]["numero"]);
                Assert.Equal(2500m, dt.Rows[0]["total"]);
                Assert.Equal(4000m, total.Value);
                Assert.Equal(3, status.Value);

                using (var r = new SqlCommand("exec sp_VentasCliente '1-9'", c).ExecuteReader())
                {
                    Assert.True(r.Read());
                    Assert.Equal(1, r.GetInt32(0));
                    Assert.Equal(new DateTime(2024, 3, 5, 10, 30, 0), r.GetDateTime(2));
                }
            }
        }

        [Fact]
        public void StoredProcedure_MissingParameterRaises201()
        {
            using (var c = Open())
            {
                // Calling the procedure with no parameters gives 201, SQL Server's number for an
                // expected parameter that was not supplied.
                var e = Assert.Throws<SqlException>(() => new SqlCommand("EXEC sp_VentasCliente", c).ExecuteNonQuery());
                Assert.Equal(201, e.Number);
            }
        }

        [Fact]
        public void DuplicateKey_Raises2627()
        {
            using (var c = Open())
            {
                // 2627 is SQL Server's unique or primary key violation; rut 1-9 is already
                // present.
                var e = Assert.Throws<SqlException>(() => new SqlCommand("INSERT INTO Clientes (rut, nombre) VALUES ('1-9', 'Otra')", c).ExecuteNonQuery());
                Assert.Equal(2627, e.Number);
            }
        }

        [Fact]
        public void MissingTable_Raises208()
        {
            using (var c = Open())
            {
                // 208 is SQL Server's invalid object name error.
                var e = Assert.Throws<SqlException>(() => new SqlCommand("SELECT * FROM NoExiste", c).ExecuteReader());
                Assert.Equal(208, e.Number);
            }
        }

        [Fact]
        public void Select_NamesANumberAliasButNotANumber()
        {
            using (var c = Open())
            {
                var dt = Fill(new SqlCommand("SELECT 5 AS [1], 6", c));
                Assert.Equal("1", dt.Columns[0].ColumnName);
                Assert.Equal("Column1", dt.Columns[1].ColumnName);
            }
        }

        [Fact]
        public void Batch_ReturnsSeveralResultSets()
        {
            // The UPDATE yields no result set, so one NextResult moves straight from the view's
            // row to the COUNT, and a second finds nothing more.
            using (var c = Open())
            using (var r = new SqlCommand("SELECT nombre FROM vVentas WHERE numero = 3; UPDATE Clientes SET activo = 1 WHERE 1 = 0; SELECT COUNT(*) AS n FROM Ventas", c).ExecuteReader())
            {
                Assert.True(r.Read());
                Assert.Equal("Beto", r.GetString(0));
                Assert.True(r.NextResult());
                Assert.True(r.Read());
                Assert.Equal(3, r.GetInt32(0));
                Assert.False(r.NextResult());
            }
        }

        [Fact]
        public void UseAndThreePartNames_ReachOtherDatabases()
        {
            using (var c = Open())
            {
                // The database part CENTRAL differs in case from Central, so database names are
                // matched without case.
                var cmd = new SqlCommand("SELECT e.nombre FROM CENTRAL.dbo.Empresas e WHERE e.rut = 76123456", c);
                Assert.Equal("Comercial Uno", cmd.ExecuteScalar());
                // USE changes the connection's database. After it, unqualified names resolve in
                // Central, and Tienda..Clientes reaches back with the default schema.
                new SqlCommand("USE Central", c).ExecuteNonQuery();
                Assert.Equal("Central", c.Database);
                Assert.Equal(1, new SqlCommand("SELECT COUNT(*) FROM Empresas", c).ExecuteScalar());
                Assert.Equal("Ana", new SqlCommand("SELECT nombre FROM Tienda..Clientes WHERE id = 1", c).ExecuteScalar());
            }
        }

        [Fact]
        public void SysProcesses_ListsThisConnectionWithItsProcessAndDatabaseNames()
        {
            // a second name of Tienda: a link to its file, as the program's company database has
            System.Diagnostics.Process.Start("ln", "-s tienda.db \"" + System.IO.Path.Combine(server.Data, "segunda.db") + "\"").WaitForExit();
            using (var c = Open())
            {
                var cmd = new SqlCommand("SELECT a.hostprocess, b.name FROM sys.sysprocesses AS a INNER JOIN sys.sysdatabases AS b ON a.dbid = b.dbid " +
                                         "WHERE a.hostname = @host AND a.spid = @@SPID ORDER BY b.name", c);
                cmd.Parameters.AddWithValue("@host", Environment.MachineName);
                var rows = Fill(cmd).Rows;
                // Both names point at the same file, so the connection shows up once per name, and
                // ordering by name puts segunda first.
                Assert.Equal(2, rows.Count);
                // hostprocess carries this test process's id.
                Assert.Equal(System.Diagnostics.Process.GetCurrentProcess().Id.ToString(), rows[0][0].ToString());
                Assert.Equal("segunda", rows[0][1]);
                Assert.Equal("tienda", rows[1][1]);
            }
        }

        static string Lines(SqlCommand cmd)
        {
            var lines = new System.Collections.Generic.List<string>();
            // Reads the first column only and writes DBNull as NULL. xp_cmdshell output ends in a
            // NULL row, hence the trailing |NULL in the expected text.
            foreach (DataRow r in Fill(cmd).Rows) lines.Add(r.IsNull(0) ? "NULL" : (string)r[0]);
            return string.Join("|", lines);
        }

        [Fact]
        public void XpCmdShell_BcpCopiesRowsOutAndInKeepingEmptyTextAndNull()
        {
            // Turns the Unix data path into the Windows-style one the command text expects:
            // /tmp/d/ventas.txt becomes c:\tmp\d\ventas.txt.
            string file = "c:" + System.IO.Path.Combine(server.Data, "ventas.txt").Replace('/', '\\');
            using (var c = Open())
            {
                new SqlCommand("CREATE TABLE VentasCopia (numero INT NOT NULL PRIMARY KEY, rut VARCHAR(12), total MONEY, fecha DATETIME)", c).ExecuteNonQuery();
                // Inside the literal, doubled quotes make the inner strings: '''' is an empty rut
                // and the doubled-quoted date a datetime. The export is sale 3 plus row 40 with a
                // NULL total.
                var cmd = new SqlCommand("DECLARE @cmd varchar(300) SET @cmd = 'bcp \"SELECT numero, rut, total, fecha FROM Ventas WHERE numero = 3 UNION ALL SELECT 40, '''', NULL, ''2024-05-01 08:00:00''\" queryout \"' + @f + '\" -c -t;' EXEC master..xp_cmdshell @cmd", c);
                cmd.Parameters.AddWithValue("@f", file);
                // Each Lines call executes the command once more: this call exports, and the next,
                // after CommandText changes, imports into VentasCopia.
                Assert.Equal("Starting copy...|2 rows copied.|NULL", Lines(cmd));
                cmd.CommandText = "DECLARE @cmd varchar(300) SET @cmd = 'bcp Tienda..VentasCopia in \"' + @f + '\" -c -t;' EXEC master..xp_cmdshell @cmd";
                Assert.Equal("Starting copy...|2 rows copied.|NULL", Lines(cmd));
                var copia = Fill(new SqlCommand("SELECT rut, total, fecha FROM VentasCopia ORDER BY numero", c)).Rows;
                Assert.Equal("2-7", copia[0][0]);
                Assert.Equal(900m, copia[0][1]);
                Assert.Equal("", copia[1][0]);
                Assert.Equal(DBNull.Value, copia[1][1]);
                Assert.Equal(new DateTime(2024, 5, 1, 8, 0, 0), copia[1][2]);
                // a row already there is reported and skipped; a missing file copies nothing
                Assert.Contains("NativeError = 2627|", Lines(cmd));
                Assert.EndsWith("0 rows copied.|NULL", Lines(cmd));
                cmd.Parameters["@f"].Value = file + ".no";
                // Pointing @f at a file that does not exist gives the BCP open error and no row
                // count.
                Assert.Equal("SQLState = S1000, NativeError = 0|Error = Unable to open BCP host data-file|NULL", Lines(cmd));
            }
        }

        [Fact]
        public void XpCmdShell_MakesAndMovesFoldersAndFilesAndRefusesOtherCommands()
        {
            // A Windows-style folder under the data folder; the files are checked through the Unix
            // path server.Data/bcp.
            string dir = "c:" + server.Data.Replace('/', '\\') + "\\bcp";
            using (var c = Open())
            {
                // EXEC @rc = hands back xp_cmdshell's status through an output parameter.
                var cmd = new SqlCommand("EXEC @rc = master..xp_cmdshell @c", c);
                var rc = cmd.Parameters.Add("@rc", SqlDbType.Int);
                rc.Direction = ParameterDirection.Output;
                cmd.Parameters.AddWithValue("@c", "mkdir \"" + dir + "\\input\"");
                Assert.Equal("NULL", Lines(cmd));
                // Running mkdir a second time hits the existing folder: a message, and status 1.
                Assert.Equal("Ya existe el subdirectorio o el archivo " + dir + "\\input.|NULL", Lines(cmd));
                Assert.Equal(1, rc.Value);
                System.IO.File.WriteAllText(server.Data + "/bcp/input/a.txt", "x");
                cmd.Parameters["@c"].Value = "move \"" + dir + "\\input\\a.txt\" \"" + dir + "\"";
                Assert.Equal("        1 archivo(s) movido(s).|NULL", Lines(cmd));
                Assert.True(System.IO.File.Exists(server.Data + "/bcp/a.txt"));
                // Repeating the move finds no source file, because the first move took it.
                Assert.Equal("El sistema no puede encontrar el archivo especificado.|NULL", Lines(cmd));
                cmd.Parameters["@c"].Value = "del \"" + dir + "\\a.txt\"";
                // del is refused as an unknown command with status 1, and the file stays in place.
                Assert.StartsWith("\"del\" no se reconoce", Lines(cmd));
                Assert.Equal(1, rc.Value);
                Assert.True(System.IO.File.Exists(server.Data + "/bcp/a.txt"));
            }
        }

        [Fact]
        public void EncryptByPassphrase_DecryptsWithTheSamePassphraseOnly()
        {
            using (var c = Open())
            {
                var cmd = new SqlCommand("SELECT convert(VARCHAR, DECRYPTBYPASSPHRASE('clave', ENCRYPTBYPASSPHRASE('clave', @texto))), " +
                                         "DECRYPTBYPASSPHRASE('otra', ENCRYPTBYPASSPHRASE('clave', @texto)), DECRYPTBYPASSPHRASE('clave', NULL)", c);
                cmd.Parameters.Add("@texto", SqlDbType.VarChar).Value = "secreto";
                var row = Fill(cmd).Rows[0];
                // Decrypting with the same passphrase gives back the bytes, converted here to
                // varchar. A wrong passphrase or a NULL input yields NULL.
                Assert.Equal("secreto", row[0]);
                Assert.Equal(DBNull.Value, row[1]);
                Assert.Equal(DBNull.Value, row[2]);
            }
        }
    }
}
