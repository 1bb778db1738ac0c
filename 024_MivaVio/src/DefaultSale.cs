/*
 * Sets the terminal's default sale type. The caller's integer goes into a signed command-113
 * request and, cast to SaleType, into the terminal call, and the outcome comes back as a (success,
 * text) tuple.
 */
using Soltarix.POSIntegrado;
using Soltarix.POSIntegrado.POSCommands;
using Soltarix.POSIntegrado.Requests;
using System;

namespace MivaVio
{
    public class DefaultSale
    {
        public (bool, string) SendDefaultSale(int saleType)
        {
            (bool, string) req = (false, "");
            try
            {
                var defaultSaleTypeRequest = new DefaultSaleTypeRequest
                {

                    Command = 113, // Comando de POS
                    SaleType = saleType, // Tipo de venta
                    DateTime = DateTime.Now.ToString() // Fecha y hora actual
                };

                var requestJson = Utils.Instance.SignMessage(defaultSaleTypeRequest);
                req.Item2 = requestJson;

                // The cast accepts any int, whether or not it is a defined SaleType member. An
                // exception thrown here replaces the signed JSON in Item2 with its message.
                POSIntegrado.Instance.DefaultSaleType((SaleType)saleType);
                req.Item1 = true;
            }
            catch (Exception e)
            {
                req.Item2 = e.Message;
            }

            return req;
        }
    }
}
