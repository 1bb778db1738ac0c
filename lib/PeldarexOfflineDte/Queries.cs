namespace PeldarexOfflineDte
{
    /// <summary>SQL del envío de DTE offline a la base global y a la base de la empresa.</summary>
    public static class Queries
    {
        /// <summary>
        /// Inserta el DTE en xmlventas_&lt;rut&gt; de la base global y devuelve 1. Los valores van en
        /// los parámetros @tipo_sii, @numdoc, @estado_sii, @dte_xml, @trackid, @dte_hash,
        /// @correo_com, @fecha_emision y @nombre_formato_impresion; solo el nombre de la tabla
        /// sale del RUT.
        /// </summary>
        public static string GuardarDteHaciaGlobal(string rut)
        {
            var tabla = "[xmlventas_" + rut.Replace("]", "]]") + "]";
            return "INSERT INTO " + tabla + " (tipo_sii, numdoc, estado_sii, dte_xml, trackid, dte_hash, correo_com, fecha_emision, nombre_formato_impresion)"
                 + " VALUES (@tipo_sii, @numdoc, @estado_sii, @dte_xml, @trackid, @dte_hash, @correo_com, @fecha_emision, @nombre_formato_impresion);"
                 + " SELECT 1;";
        }

        /// <summary>
        /// Actualiza los estados de venDTE en la base de la empresa desde la global y devuelve 1.
        /// Quien la ejecuta no pasa parámetros, así que el RUT va como literal con sus comillas
        /// duplicadas.
        /// </summary>
        public static string ActualizarEstadoVenDte(string rut)
        {
            return "EXEC sp_venActualizarEstadosVenDte " + Literal(rut) + "; SELECT 1;";
        }

        /// <summary>
        /// Marca como rechazado (estado_sii 5) el DTE tipo/folio en venDTE de la base de la
        /// empresa. Quien la ejecuta no pasa parámetros, así que los valores van como literales
        /// con sus comillas duplicadas.
        /// </summary>
        public static string NotificarRechazoVenDte(string tipoDte, string folio)
        {
            return "UPDATE venDTE SET estado_sii = 5 WHERE codsii = " + Literal(tipoDte) + " AND numinv = " + Literal(folio);
        }

        private static string Literal(string valor) => "'" + (valor ?? "").Replace("'", "''") + "'";
    }
}
