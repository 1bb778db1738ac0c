/*
 * Requests the POS totals and returns success with either the signed request or the exception
 * text; the print flag is its only input.
 */
using System;
using Soltarix.POSIntegrado;
using Soltarix.POSIntegrado.Requests;

namespace MivaVio
{
    public class Totals
    {
        public (bool Sent, string MessageSerialized) SendTotals(bool printOnPos)
        {
            (bool Sent, string MessageSerialized) result = (false, "");

            try
            {
                TotalsRequest totalsRequest = new TotalsRequest()
                {
                    Command = 104,
                    PrintOnPos = printOnPos,
                    DateTime = DateTime.Now.ToString()
                };
                // Signing happens before the POS call; if either one throws, Sent stays false and
                // MessageSerialized holds the exception message.
                var signedMessage = Utils.Instance.SignMessage(totalsRequest);
                result.MessageSerialized = signedMessage;
                POSIntegrado.Instance.Totals(printOnPos);
                result.Sent = true;
            }
            catch (Exception e)
            {
                result.MessageSerialized = e.Message;
            }
            return result;
        }
    }
}
