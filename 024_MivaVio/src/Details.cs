/*
 * Requests the details command (105) from the POS, with printOnPos telling whether the terminal
 * prints. The request is signed before the terminal call, and the tuple returns the signed JSON or
 * an error message.
 */
using Soltarix.POSIntegrado;
using Soltarix.POSIntegrado.Requests;
using System;

namespace MivaVio
{
    public class Details
    {

        public (bool, string) SendDetails(bool printOnPos)
        {
            (bool, string) req = (false, "");
            try
            {
                var detailsRequest = new DetailsRequest
                {

                    Command = 105, // Comando de POS
                    PrintOnPos = printOnPos, // Indica si se imprime en el POS
                    DateTime = DateTime.Now.ToString() // Fecha y hora actual
                };

                var requestJson = Utils.Instance.SignMessage(detailsRequest);
                req.Item2 = requestJson;

                POSIntegrado.Instance.Details(printOnPos);
                // Reached only if both signing and the terminal call returned without throwing.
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
