using System;
using System.Data.SqlClient;
using System.IO;
using System.Windows.Forms;

namespace PeldarexOfflineDte
{
    public static class Helper
    {
        /// <summary>Carpeta del registro de ejecución: Log junto al programa.</summary>
        public static string CarpetaLog => Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Log");

        private static readonly object _bloqueo = new object();

        /// <summary>
        /// Agrega la línea "fecha hora mensaje" al registro del día (Log/log_aaaaMMdd.txt). Con
        /// mostrar en true además muestra el mensaje en una ventana.
        /// </summary>
        public static void Elog(string mensaje, bool mostrar)
        {
            var linea = DateTime.Now.ToString("dd-MM-yyyy HH:mm:ss") + " " + mensaje + Environment.NewLine;
            lock (_bloqueo)
            {
                Directory.CreateDirectory(CarpetaLog);
                File.AppendAllText(Path.Combine(CarpetaLog, "log_" + DateTime.Now.ToString("yyyyMMdd") + ".txt"), linea);
            }

            if (mostrar)
                MessageBox.Show(mensaje);
        }

        /// <summary>Cadena de conexión de SQL Server con usuario y contraseña.</summary>
        public static string ConstruirCadenaConexion(string password, string servidor, string baseDatos, string usuario)
        {
            var constructor = new SqlConnectionStringBuilder
            {
                DataSource = servidor,
                InitialCatalog = baseDatos,
                UserID = usuario,
                Password = password
            };
            return constructor.ConnectionString;
        }
    }
}
