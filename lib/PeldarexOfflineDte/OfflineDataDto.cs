using System;

namespace PeldarexOfflineDte
{
    /// <summary>
    /// Un DTE emitido sin conexión, tal como queda en el archivo JSON de la carpeta de pendientes
    /// (los nombres de las propiedades son las llaves del JSON). Son los campos del OfflineDto de
    /// Sistema de Ventas más A (RUT de la empresa) y B (cadena de conexión de su base), ambos
    /// cifrados con PeldarexUtilesCSharp.Encrypt.Encrypter.
    /// </summary>
    public class OfflineDataDto
    {
        public string A { get; set; }
        public string B { get; set; }
        public int TipoDte { get; set; }
        public string Folio { get; set; }
        public DateTime FechaEmision { get; set; }
        public string CorreoComercial { get; set; }
        public string NombreFormato { get; set; }
        public string Hash { get; set; }
        public string PathDte { get; set; }
    }
}
