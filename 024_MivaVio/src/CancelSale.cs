/*
 * Asks the POS terminal to cancel a sale. A command-116 request stamped with the local time is
 * signed first, then the terminal call runs, and the tuple returns the success flag with the
 * signed JSON.
 */
using Soltarix.POSIntegrado;
using Soltarix.POSIntegrado.Requests;
using System;

namespace MivaVio
{
    public class CancelSale
    {
        public (bool, string) SendCancelSale()
        {
            (bool, string) req = (false, "");
            try
            {
                var cancelSaleRequest = new CancelSaleRequest
                {

                    Command = 116, // Comando para cancelar la venta
                    DateTime = DateTime.Now.ToString() // Fecha y hora actual
                };
                var requestJson = Utils.Instance.SignMessage(cancelSaleRequest);
                req.Item2 = requestJson;

                POSIntegrado.Instance.CancelSale();
                req.Item1 = true;
            }
            catch (Exception e)
            {
                // Any failure, from signing or from the terminal, ends up here. It replaces a
                // signed JSON already stored, so Item2 then holds only the exception message.
                req.Item2 = e.Message;
            }

            return req;
        }
    }
}
