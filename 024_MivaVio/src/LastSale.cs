/*
 * Fetches the last voucher from the POS terminal (command 101) and optionally prints it there. The
 * request is signed first, and the tuple carries the signed JSON on success or the error text on
 * failure.
 */
using Soltarix.POSIntegrado;
using Soltarix.POSIntegrado.Requests;
using System;

namespace MivaVio
{
    public class LastSale
    {
        public (bool, string) SendLastSale(bool printOnPos)
        {
            (bool, string) req = (false, "");
            try
            {
                var lastVoucherRequest = new LastVoucherRequest
                {

                    Command = 101, // Comando de POS
                    PrintOnPos = printOnPos, // Indica si se imprime en el POS
                    DateTime = DateTime.Now.ToString() // Fecha y hora actual
                };

                var requestJson = Utils.Instance.SignMessage(lastVoucherRequest);
                // Stored before the terminal call, so a later terminal exception overwrites it
                // with the message.
                req.Item2 = requestJson;

                POSIntegrado.Instance.LastVoucher(printOnPos);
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
