using System;

namespace PosTbkCs.Defaults
{
    /// <summary>
    /// Listado de comandos para Pos Transabank.
    /// </summary>
    public static class PosTbkCommands
    {
        /// <summary>
        /// Comando de venta.
        /// </summary>
        /// <param name="amount">Monto de la venta.</param>
        /// <param name="idLocalSale">Id de la venta.</param>
        /// <param name="sendStatus">Mensajes intermedios del Pos Transbank.</param>
        public static string SaleCommand(int amount, string idLocalSale, bool sendStatus) => Utils.MessageWithLRC($"\u00020200|{amount}|{idLocalSale}|||{Convert.ToInt32(sendStatus)}|\u0003");
    }
}
