using System;

namespace PosTbkCs.Defaults.Identities
{
    public class TbkResponseEventArgs : EventArgs
    {
        /// <summary>
        /// Campo de código de función.
        /// </summary>
        /// <remarks>
        /// El valor del campo de función del response arroja la siguiente información:
        /// 1. Venta
        /// 2. Última venta
        /// 3. Anulación
        /// 4. Cierre
        /// 5. Voucher Detallado
        /// 6. Totales
        /// 7. Carga de llaves
        /// 8. Pooling
        /// 9. Cambio de modo
        /// </remarks>
        private const int functionCodePosition = 0;
        
        /// <summary>
        /// Campo de código de respuesta.
        /// </summary>
        /// <remarks>
        /// Este código de respuesta es el que genera los códigos entre 0 y 104 del Dictionaries.
        /// A su vez el código de respuesta es con el cual se tiene que ir a buscar la rpta del tbk.
        /// </remarks>
        private const int responseCodePosition = 1;
        
        /// <summary>
        /// Response del equipo Pos Transbank.
        /// </summary>
        public string Response { get; }

        /// <summary>
        /// Function code of the response.
        /// </summary>
        /// <returns>Función de Pos elegida.</returns>
        /// <code>
        /// 1. Venta
        /// 2. Última venta
        /// 3. Anulación
        /// 4. Cierre
        /// 5. Voucher Detallado
        /// 6. Totales
        /// 7. Carga de llaves
        /// 8. Pooling
        /// 9. Cambio de modo
        /// </code>
        public int FunctionCode => Convert.ToInt32(Response.Split('|')[functionCodePosition].Trim());

        /// <summary>
        /// Response code of the response.
        /// </summary>
        /// <returns>Response code del Pos Transbank.</returns>
        public int ResponseCode => Response.Split('|')[responseCodePosition].Trim().TryGetIntOrDefault(94);
        
        /// <summary>
        /// Response messsage of the response code.
        /// </summary>
        /// <returns>Response message del response code.</returns>
        public string ResponseMessage => Dictionaries.GetDicTbkResponses.GetFirstOrDefault(ResponseCode);
        
        /// <summary>
        /// Indicates whether the response is a successful one.
        /// </summary>
        public bool Success => Dictionaries.GetDicTbkResponses[0].Equals(ResponseMessage) || Dictionaries.GetDicTbkResponses[90].Equals(ResponseMessage);

        public TbkResponseEventArgs(string response)
        {
            Response = response.Trim().Substring(1);
        }
        
        public override string ToString()
        {
            return "Function: " + FunctionCode + "\nResponse code:" + ResponseCode + "\nResponse message: " + ResponseMessage;
        }
    }
}
